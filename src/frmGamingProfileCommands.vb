' Declares a Windows Forms dialog for entering and arranging commands in a gaming profile, as
' plain fields for its controls, a few pieces of form state, a constructor and a disposal
' override. The constructor calls InitializeComponent, which is expected to create and lay out the
' controls declared here and put any components that need disposal into the components container.
' Dispose later releases that container before handing off to the base form. The ComboIcon fields
' are created with the form itself, so they exist before any control setup runs.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmGamingProfileCommands
	Inherits System.Windows.Forms.Form
	'=========================================================================================================================================
	'DATE: 01/29/2008
	'PURPOSE: For entering new commands / moving around / etc.
    '=========================================================================================================================================

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	''' <summary>
	''' Public, so other code can change tooltip text for this form's controls.
	''' </summary>
	Public ToolTip1 As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' Dim at class level makes count and ProfileName private to this form; only ProfileIndex and
    ''' bNewCommand are open to other code.
    ''' </summary>
    Dim count As Integer
    Dim ProfileName As String
    Public ProfileIndex As Short
    ''' <summary>
    ''' A public flag that any caller may set before showing the form; nothing in this declaration
    ''' reads it.
    ''' </summary>
    Public bNewCommand As Boolean
    ''' <summary>
    ''' Field initializers with New run after MyBase.New and before the rest of the constructor, so
    ''' all six ComboIcon objects already exist when InitializeComponent runs.
    ''' </summary>
    Public imgCboCombkey1 As New ComboIcon
    Public imgCboCombkey2 As New ComboIcon
    Public imgCboCombkey3 As New ComboIcon
    Public imgCboSingle As New ComboIcon
    Public imgCboPrefix As New ComboIcon
    Public imgCboSuffix As New ComboIcon
    ''' <summary>
    ''' WithEvents lets methods attach to these controls with Handles clauses; assigning a different
    ''' control to such a field moves those handlers to the new one.
    ''' </summary>
    Public WithEvents btnCombAdvanced As System.Windows.Forms.Button
    Public WithEvents cboCombDuration1 As System.Windows.Forms.ComboBox
    Public WithEvents btnSaveCombination As System.Windows.Forms.Button
    Public WithEvents lblDuration2 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents pctKeyCombination As System.Windows.Forms.Panel
    Public WithEvents Picture As System.Windows.Forms.PictureBox
    Public WithEvents txtMacroCommand As System.Windows.Forms.TextBox
    Public WithEvents btnTroubleshootMacro As System.Windows.Forms.Button
    Public WithEvents btnSaveMacro As System.Windows.Forms.Button
    Public WithEvents lblMacroDuration1 As System.Windows.Forms.Label
    Public WithEvents lblMacroDuration2 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents pctMacro As System.Windows.Forms.Panel
    Public WithEvents cboSingleDuration As System.Windows.Forms.ComboBox
    Public WithEvents btnSaveKey As System.Windows.Forms.Button
    Public WithEvents _Label_2 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents pctSingleKey As System.Windows.Forms.Panel
    Public WithEvents txtVoiceCommand As System.Windows.Forms.TextBox
    Public WithEvents txtDescription As System.Windows.Forms.TextBox
    Public WithEvents optSingleKey As System.Windows.Forms.RadioButton
    Public WithEvents optAdvancedKeystroke As System.Windows.Forms.RadioButton
    Public WithEvents optKeyCombination As System.Windows.Forms.RadioButton
    Public WithEvents optMacro As System.Windows.Forms.RadioButton
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents pctCommandType As System.Windows.Forms.Panel
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents pctNew As System.Windows.Forms.Panel
    Public WithEvents lstViewGaming As System.Windows.Forms.ListView
    Public WithEvents imgListKeyboard As System.Windows.Forms.ImageList
    Public WithEvents lblMessage As System.Windows.Forms.Label
    ''' <summary>
    ''' Friend limits these controls to code in the same assembly, unlike the Public fields above.
    ''' </summary>
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lbltextmessagetitle As System.Windows.Forms.Label
    Friend WithEvents lblQuitCommand As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents lblStartCommand As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel

	''' <summary>
	''' Building the controls inside the constructor means every control field is set once New
	''' returns.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is False when called from a finalizer, and then managed components are left
		' alone.
		If Disposing Then
			' The container can be Nothing when no component needed one, so this check prevents a
			' NullReferenceException.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' Runs on both paths so the base form always releases its own window handle and child
		' controls.
		MyBase.Dispose(Disposing)
	End Sub
End Class
