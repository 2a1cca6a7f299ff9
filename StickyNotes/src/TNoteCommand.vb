''' <summary>
''' The commands snDash.ProcCommand_Local handles. The note windows send their COMM_ constants, so
''' each command has the value of the constant that sends it.
''' </summary>
Public Enum TNoteCommand As Integer
    tTopMostAll = fNote.COMM_PIN_ALL
    tRollupAll = fNote.COMM_ROLL_ALL
    tRestoreAll = fNote.COMM_UNROLL_ALL
    tCloseNote = fNote.COMM_DELETE
    tDeleteAll = fNote.COMM_DELETE_ALL
    tMinimizeAll = fNote.COMM_MINIMIZE_ALL
    tOpenNote = fNote.COMM_SHOW_NOTE
    tAddNew = fNote.COMM_NEW_NOTE
    tSyncFonts = fNote.COMM_SETFONT
    tNormalAll = fNote.COMM_UNPIN_ALL
    tHideAll = fNote.COMM_CLOSE_ALL_BUT_THIS
    tRunAtStart = fNote.COMM_SET_STARTUP
    tDontRunAtStart = fNote.COMM_REM_STARTUP
    tShowTips = fNote.COMM_SHOWTTIPS
    tHideTips = fNote.COMM_HIDETTIPS
    tStartAlarmProcess = fNote.COMM_TMER_RUN
    tStopAlarmProcess = fNote.COMM_TMER_PAUSE
    tStopSound = fNote.COMM_PLAY_STOP
    tRunAtStartup = fNote.COMM_STARTUP_ON
    tOpenUri_gs = 1101
    tAbout = 1102
End Enum
