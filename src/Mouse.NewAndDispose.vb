' Builds and tears down the Mouse form, and declares its private state fields and the public menu
' items it exposes. The constructor runs InitializeComponent to set up the controls, and Dispose
' releases the component container before passing to the base Form. Option Strict Off permits late
' binding and implicit narrowing conversions across this whole file.
Option Strict Off
Option Explicit On
Partial Friend Class Mouse
	Inherits System.Windows.Forms.Form
	
	
	
	
	
	''' <summary>
	''' Starts False on every new form instance; nothing in this file sets it.
	''' </summary>
	Dim biTunesRunning                                                  As Boolean = False
	''' <summary>
	''' The bounds are upper indices, so this is a 2 by 31 grid of 62 strings, indexed 0 to 1 and 0
	''' to 30, each starting as Nothing.
	''' </summary>
	Dim arChatClients(1, 30)                                            As String
	''' <summary>
	''' Created empty with each form instance, before the constructor body runs.
	''' </summary>
	Dim tpc                                                             As New List(Of TabPage)
	
	''' <summary>
	''' This attribute makes the debugger step over this constructor rather than stop inside it.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		InitializeComponent()
	End Sub
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is True only for an explicit Dispose call; when the finalizer calls in it is
		' False, and managed objects such as the container must not be touched then.
		If Disposing Then
			' The container stays Nothing unless something assigned it, so this check avoids a
			' NullReferenceException.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' Runs in both cases so the base Form still releases its window handle and child controls.
		MyBase.Dispose(Disposing)
	End Sub
	
	''' <summary>
	''' WithEvents lets methods declared with Handles on these fields receive their events, and
	''' assigning a new item to a field moves those handlers to it. Because the fields are Public,
	''' other code can replace or change these items directly.
	''' </summary>
	Public WithEvents mnuExplainProfile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDivider As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuCreateProfile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSelectProfile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTrainProfile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuConfigureMic As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDivider2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuProfileSettings As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTrainTheMouse As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTraining As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTakeSurvey As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSurvey As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTutorial As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDivider10 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuHelpIntro As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpQuickstart As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpInstall As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpActivation As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTrainingHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpOverview As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpBasic As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuJotANote As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpStuff As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpPlaces As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpFun As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpCustom As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpMusic As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpBookmark As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpSearches As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpSocial As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuGaming As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpOptions As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpTips As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpMacs As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpFAQ As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpGlossary As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTroubleshootMic As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpEULA As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpIP As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDivider3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDaltavoHome As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSupport As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_tellafriend As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBetaHome As System.Windows.Forms.ToolStripMenuItem
End Class
