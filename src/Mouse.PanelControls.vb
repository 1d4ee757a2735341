' Declares the Windows Forms controls used by this part of the partial Mouse form: menu items
' under a MenuStrip, a list box, buttons, check boxes, labels, picture boxes, a combo box, a list
' view and panels. Every field is Public and WithEvents, so code outside the form can reach the
' controls. Any method in the class whose Handles clause names one of these fields is wired to
' that control's events. Option Strict with no argument turns strict typing on, so narrowing
' conversions and late binding are compile errors in this file.
Option Strict

Imports System
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Partial Friend Class Mouse
    Inherits System.Windows.Forms.Form

#Region "Upgrade Support "
#End Region
#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' Assigning a new object to a WithEvents field moves its Handles-bound handlers to that
    ''' object, so replacing a menu item at run time keeps its click handling without AddHandler
    ''' calls.
    ''' </summary>
    Public WithEvents mnuBetaNews As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBetaBugs As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBetaBug As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBetaNew As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBetaOther As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBetaFeedback As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBetaSurvey As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBetaInviteFriend As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBetaContact As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripMenuItem only appears on this strip once it is in the strip's Items collection or
    ''' in a parent item's DropDownItems.
    ''' </summary>
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents lboxApis As System.Windows.Forms.ListBox
    Public WithEvents cmdAPIDelete As System.Windows.Forms.Button
    Public WithEvents cmdAPIAdd As System.Windows.Forms.Button
    Public WithEvents cmdAPIHelp As System.Windows.Forms.Button
    Public WithEvents lblApiTrigger As System.Windows.Forms.Label
    Public WithEvents Label50 As System.Windows.Forms.Label
    Public WithEvents Label49 As System.Windows.Forms.Label
    Public WithEvents Label48 As System.Windows.Forms.Label
    Public WithEvents Label45 As System.Windows.Forms.Label
    Public WithEvents Label44 As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting a Panel's Visible flag shows or hides every control inside it at once, so each panel
    ''' can switch its whole group of child controls together.
    ''' </summary>
    Public WithEvents fmAPI As System.Windows.Forms.Panel
    Public WithEvents cmdTabControl As System.Windows.Forms.Button
    Public WithEvents btnAdvanced As System.Windows.Forms.Button
    Public WithEvents ckBalloons As System.Windows.Forms.CheckBox
    Public WithEvents Command12 As System.Windows.Forms.Button
    Public WithEvents cmdSkype As System.Windows.Forms.Button
    Public WithEvents pictjajah As System.Windows.Forms.PictureBox
    Public WithEvents pictJajahOuter As System.Windows.Forms.Panel
    Public WithEvents cmdJajah As System.Windows.Forms.Button
    Public WithEvents Picture1 As System.Windows.Forms.PictureBox
    Public WithEvents cmdAddChat As System.Windows.Forms.Button
    Public WithEvents cboChatList As System.Windows.Forms.ComboBox
    Public WithEvents ckAutoStart As System.Windows.Forms.CheckBox
    Public WithEvents ckShowSplash As System.Windows.Forms.CheckBox
    Public WithEvents ckShowMain As System.Windows.Forms.CheckBox
    Public WithEvents btnApplyNewSetting As System.Windows.Forms.Button
    Public WithEvents Picture2 As System.Windows.Forms.PictureBox
    Public WithEvents lblWebcamSelected As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents lblWebcamSelectedTitle As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Public WithEvents lblIWant As System.Windows.Forms.Label
    Public WithEvents fmMouseConfig As System.Windows.Forms.Panel
    Public WithEvents Command10 As System.Windows.Forms.Button
    Public WithEvents cmdAddCommand As System.Windows.Forms.Button
    Public WithEvents cmdRemoveCommand As System.Windows.Forms.Button
    ''' <summary>
    ''' Rows of a ListView are ListViewItem objects, and its column headers only show when View is
    ''' Details.
    ''' </summary>
    Public WithEvents lvwCustCommands1 As System.Windows.Forms.ListView
    Public WithEvents lblupgrade1 As System.Windows.Forms.Label
    Public WithEvents lblCustPrem1 As System.Windows.Forms.Label
    Public WithEvents lblCustPrem2 As System.Windows.Forms.Label
    Public WithEvents lblCustPrem3 As System.Windows.Forms.Label
    Public WithEvents lblCustPrem4 As System.Windows.Forms.Label
    Public WithEvents fmcustomCommands As System.Windows.Forms.Panel
    Public WithEvents btnGamingHelp As System.Windows.Forms.Button
    Public WithEvents btnPrintProfile As System.Windows.Forms.Button
    Public WithEvents Command23 As System.Windows.Forms.Button
#End Region
End Class
