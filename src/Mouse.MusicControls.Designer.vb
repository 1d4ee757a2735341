Partial Class Mouse
    Inherits System.Windows.Forms.Form

    Public WithEvents lstViewMusicOther As System.Windows.Forms.ListView
    Public WithEvents lstViewPlay As System.Windows.Forms.ListView
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label82 As System.Windows.Forms.Label
    Public WithEvents Label41 As System.Windows.Forms.Label
    Public WithEvents fmMusic As System.Windows.Forms.Panel
    Public WithEvents Label34 As System.Windows.Forms.Label
    Public WithEvents Label56 As System.Windows.Forms.Label
    Public WithEvents Label59 As System.Windows.Forms.Label
    Public WithEvents Label64 As System.Windows.Forms.Label
    Public WithEvents fmFirstTime As System.Windows.Forms.Panel
    Public WithEvents lblLocation As System.Windows.Forms.Label
    Public WithEvents lblFeedback As System.Windows.Forms.Label
    Public WithEvents lblUpgrade As System.Windows.Forms.Label
End Class
