Partial Class frmGamingProfileCommands
    Inherits System.Windows.Forms.Form

    Public WithEvents pctMessage As System.Windows.Forms.Panel
    Public WithEvents lblTitle As System.Windows.Forms.Label
End Class
