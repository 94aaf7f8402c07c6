Partial Class MainFormOld
    Inherits System.Windows.Forms.Form

    Friend WithEvents RememberPasswordToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ForgetPasswordToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ShowPasswordsToolStripMenuItem1 As ToolStripMenuItem

    Private Enum NEO_EVENTS As Byte
        NONE = 0
        TRANSFER_ERROR = 1
        TRANSFER_ABORTED = 2
        TRANSFER_DENIED_BUSY = 3
        TRANSFER_DENIED_NOEXIST = 4
        TRANSFER_DENIED_READ_ERROR = 5
        TRANSFER_DENIED_UNESPECIFIED = 6
        TRANSFER_SUCCESS = 7
        TRANSFER_OK_UNPLUG_NEO = 8
        RESET_OCCURED = 9
        FIRMWARE_UPDATE_SUCCESS = 10
        FIRMWARE_UPDATE_ERROR = 11
    End Enum
End Class
