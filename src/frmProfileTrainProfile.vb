Option Strict Off
Option Explicit On

Friend Class frmProfileTrainProfile
  Inherits System.Windows.Forms.Form

  Private step_Renamed As Short

  '''''''''''''''''''''''''''''''''''''''''''''''''
  '  COMMAND NAME: frmTrainProfile
  '         INPUT: *eventSender-control calling fuction
  '                 * eventArgs-occurred event
  '        OUTPUT:  none
  '   CALLED FROM: inippet following:
  '                 * onClick
  '   CALLS TO   :  none
  '''''''''''''''''''''''''''''''''''''''''''''''''
  Private Sub frmTrainProfile_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
    Try
      ' fmTrainProfile1 and fmTrainProfile2 sit at the same spot, as do fmCurrent and fmDefault,
      ' so only one of each pair may be visible.
      fmTrainProfile1.Visible = True
      fmTrainProfile2.Visible = False
      fmCurrent.Visible = True
      fmDefault.Visible = False
      lblInstructions.Text = "Train a profile from the list below by clicking on the profile and then clicking the 'Train Profile' button."
      lblTitle.Text = "Select A Profile To Train"
      cmdTrainProfile.Text = "Train Profile"
      ' Clearing also removes the placeholder item the designer puts in the list.
      listTrainProfileList.Items.Clear()

      ' Called before the loop that reads lSpeechProfiles.
      Mouse.getProfileList_obj()

      For Each sp As cSpeechProfile In modPublicClassDeclarations.lSpeechProfiles
        listTrainProfileList.Items.Add(sp.name)
      Next

      ' The list box was already filled above, so this sort changes only the order of
      ' lSpeechProfiles for later readers, not the order shown here.
      modPublicClassDeclarations.lSpeechProfiles.Sort(New cSpeechProfile.SortByName)

      'what is the current and default profile
      Dim strTempProfiles, strTempProfiles2 As String
      strTempProfiles = Utilities.readINI("Parallax", "visual", "", 250)
      ' Both "x" and an empty value mean no default is stored; only a real value is decrypted.
      If strTempProfiles <> "x" And strTempProfiles <> "" Then
        strTempProfiles = daltavo.Load.decryptXML(strTempProfiles)
        lblDefaultProfiles2.Text = "The Profile That daltavo Uses By Default: " & strTempProfiles
      Else
        lblDefaultProfiles2.Text = "The Profile That daltavo Uses By Default: "
      End If
      strTempProfiles2 = Mouse.getProfile("currentprofile", "")
      If strTempProfiles2 <> "x" And strTempProfiles2 <> "" Then
        lblCurrentProfiile2.Text = "Your Current Profile: " & strTempProfiles2
      Else
        lblCurrentProfiile2.Text = "Your Current Profile: "
      End If
    Catch ex As Exception
      ' Errors are reported, not rethrown, so the form still opens with whatever was filled in
      ' before the failure.
      Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "fPTP_L" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
    End Try

  End Sub

  '''''''''''''''''''''''''''''''''''''''''''''''''
  '  COMMAND NAME: frmTrainProfile_FormClosed
  '         INPUT: ByVal eventSender as Object, ByVal eventArgs as EventArgs
  '        OUTPUT:  none
  '   CALLED FROM: Gets called when the Form is Closed
  '   CALLS TO   : Show Mouse Window
  '    DESCRIPTION: Show the Mouse Window
  '''''''''''''''''''''''''''''''''''''''''''''''''

  Private Sub frmTrainProfile_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    Mouse.Show()
  End Sub


  '''''''''''''''''''''''''''''''''''''''''''''''''
  '  COMMAND NAME: frmTrainProfile
  '         INPUT: *eventSender-control calling fuction
  '                 * eventArgs-occurred event
  '        OUTPUT:  none
  '   CALLED FROM: inippet following:
  '                 * onClick
  '   CALLS TO   :  profile training
  '''''''''''''''''''''''''''''''''''''''''''''''''
  Private Sub cmdTrainProfile_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdTrainProfile.Click
    Try

      'check a profile is selected in the list
      If listTrainProfileList.SelectedIndex = -1 Then
        Utilities.callTimedDialog("You must select a profile to train", "", 4000, True)
        ' Returning keeps the dialog open so the user can pick a profile.
        Exit Sub
      End If

      Mouse.profileTraining("TrainProfile", listTrainProfileList.Items(listTrainProfileList.SelectedIndex))

      If Utilities.bMuteStatus = False Then
        Utilities.callTimedDialog("daltavo will now start listening using the profile '" & listTrainProfileList.Text & "'", "", 4000, True)
      Else
        Utilities.callTimedDialog("When daltavo begins listening again it will use the profile:", "'" & listTrainProfileList.Text & "'", 4000, True)
      End If
      ' Closing fires FormClosed, which shows the Mouse window again.
      Me.Close()
    Catch ex As Exception
      Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "fPTP_CTP_C" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
    End Try

  End Sub

  '''''''''''''''''''''''''''''''''''''''''''''''''
  '  COMMAND NAME: Label1_Click
  '   CALLED FROM: When clicking on a CheckBox's Label
  '   CALLS TO   :  none
  '    DESCRIPTION: By clicking the Label, the checkbox will also be checked/unchecked
  '''''''''''''''''''''''''''''''''''''''''''''''''

  Private Sub Label1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label1.Click
    ' An Indeterminate state is left unchanged.
    If ckDefault2.CheckState = System.Windows.Forms.CheckState.Checked Then
      ckDefault2.CheckState = System.Windows.Forms.CheckState.Unchecked
    ElseIf ckDefault2.CheckState = System.Windows.Forms.CheckState.Unchecked Then
      ckDefault2.CheckState = System.Windows.Forms.CheckState.Checked
    End If
  End Sub

  '''''''''''''''''''''''''''''''''''''''''''''''''
  '  COMMAND NAME: LinkLabel1_LinkClicked
  '         INPUT: *eventSender-control calling fuction
  '                 * eventArgs-occurred event
  '        OUTPUT:  none
  '   CALLED FROM: When clicking on a LinklaBel
  '   CALLS TO   :  Create New Profile
  '    DESCRIPTION: Create a New Profile
  '''''''''''''''''''''''''''''''''''''''''''''''''

  Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
    ' Hide rather than Close, so FormClosed does not fire and the Mouse window is not shown again
    ' while the new-profile form is open.
    Me.Hide()
    frmProfileCreateNewProfile.Show()


  End Sub

End Class
