Imports System.Xml

Partial Friend Class frmGamingProfileCommands
    Inherits System.Windows.Forms.Form

    Private Function isDuplicateCommand(ByRef sRecoText As Object) As Boolean
        '--------------------------------------------------------------------------------
        'notes:
        'sRecoText is a variant because it could be a command string or a transmission
        '   number--whichever is passed from the calling subroutine
        'true if the command in sRecoText is identical to a command in the .cmd file
        'false otherwise

        'revisions:
        '   3/30/07 created to catch commands that differ only by pausing between
        '       their component sentences
        '   8/19/07 altered spoken timing of commands
        '--------------------------------------------------------------------------------

        Try
            'open the command profile corresponding to the PC selected
            '   in frmProfile and load the XmlDocument with the data
            Dim cmdFile As String
            ' ProfileIndex must point at an existing entry in lGameProfiles before this runs;
            ' its cpg names the file checked.
            cmdFile = dataFilesLoc & "\" & lGameProfiles.Item(ProfileIndex).cpg
            Dim xdocCmdFile As New XmlDocument()
            ' The file is read again on every call, so the check sees what is on disk now, not
            ' what the form holds.
            xdocCmdFile.Load(cmdFile)

            'attempt to load the nodes in the xml document
            Dim nodeList As XmlNodeList
            ' This matches every element named "p" at any depth, not only direct children of
            ' the root.
            nodeList = xdocCmdFile.GetElementsByTagName("p")

            ' Only case is folded. Spaces are not trimmed on either side, so "Fire " does not
            ' match "fire".
            Dim sInput As String = LCase(sRecoText.ToString())

            'read node by node through the nodes
            Dim xNode As XmlNode
            For Each xNode In nodeList
                ' InnerText joins the text of all children, so a "p" with nested elements is
                ' compared as one string.
                If LCase(xNode.InnerText) = sInput Then
                    'a match!
                    isDuplicateCommand = True
                    Exit Function
                End If
            Next

            'if the exit function hasn't been executed, then it's safe to save this new command as far
            '   as duplicates go
            isDuplicateCommand = False

            'destroy the xml structures used to read the command file
            nodeList = Nothing
            xNode = Nothing
            xdocCmdFile = Nothing

        Catch ex As Exception
            ' After an error the function returns its default of False, so a file that cannot
            ' be read counts as no duplicate.
            RuntimeError("daltavo Error", _
                    ex.Message & vbNewLine & _
                    "fGPC_IDC" & vbNewLine & _
                    "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function

    ''' <summary>
    ''' This also hides pctDefault but leaves pctMessage and its text as they are;
    ''' displayDefaultPanel is the one that clears the message.
    ''' </summary>
    Private Sub hidePanels()
        pctKeyCombination.Visible = False
        pctMacro.Visible = False
        pctSingleKey.Visible = False

        pctNew.Visible = False
        pctCommandType.Visible = False
        pctDefault.Visible = False
    End Sub

    Private Function validateSaveCommand(ByRef sType As String) As Boolean
        '--------------------------------------------------------------------------------
        'params:
        'the calling sub calls this function with the command type to be validated as
        '   an arg
        'the command type to be verified is handed in to this function by ByRef (sType)

        'returns:
        'a boolen value indicating the command may/may not be saved

        'vars:
        'sType: can be one of macro, singlekey, or combinationkey

        'revisions:
        '   8/19/07 altered spoken timing of commands
        '--------------------------------------------------------------------------------

        Try
            'macro, single key, key combination
            Dim type As Boolean, cb As Short, msg As String, description As Boolean, command As Boolean
            Dim prefix As String, suffix As String, macroText As Boolean
            Dim duration1 As Boolean
            Dim key1 As Boolean, key2 As Boolean

            msg = "These fields are missing: "
            ' Any one of the three type options being checked is enough.
            If optMacro.Checked = True Or optKeyCombination.Checked = True Or optSingleKey.Checked = True Then type = True
            ' Trim makes a field holding only spaces count as missing.
            If Trim(txtDescription.Text) <> "" Then description = True
            If Trim(txtVoiceCommand.Text) <> "" Then command = True

            Select Case sType
                Case "macro"
                    If imgCboPrefix.SelectedItem Is Nothing = False Then prefix = True
                    If imgCboSuffix.SelectedItem Is Nothing = False Then suffix = True

                    ' This check does not trim, so macro text made only of spaces counts as
                    ' filled in.
                    If txtMacroCommand.Text <> "" Then macroText = True

                    If (description = False) Or (command = False) Or (type = False) Or (macroText = False) Then
                        If description = False Then msg = msg & " Description,"
                        If command = False Then msg = msg & " Command Text,"
                        If type = False Then msg = msg & " Type,"
                        If macroText = False Then msg = msg & " Macro Text,"
                        ' The list only gets here after at least one field was added, so the
                        ' last character is always a comma. "These fields are missing:
                        ' Description, Key," becomes "... Description, Key".
                        msg = Strings.Left(msg, Len(msg) - 1)

                        'the minimum amount of information has not been filled in
                        cb = openCustomMsgbox("Missing Required Information", "ok", msg, "", False)
                        validateSaveCommand = False
                    Else
                        validateSaveCommand = True
                    End If

                Case "singlekey"
                    If imgCboSingle.SelectedItem Is Nothing = False Then key1 = True
                    If cboSingleDuration.SelectedIndex <> -1 Then duration1 = True

                    If (description = False) Or (command = False) Or (type = False) Or (duration1 = False) Or (key1 = False) Then
                        If description = False Then msg = msg & " Description,"
                        If command = False Then msg = msg & " Command Text,"
                        If type = False Then msg = msg & " Type,"
                        If duration1 = False Then msg = msg & " Duration,"
                        If key1 = False Then msg = msg & " Key,"
                        msg = Strings.Left(msg, Len(msg) - 1)

                        'the minimum amount of information has not been filled in
                        cb = openCustomMsgbox("Missing Required Information", "ok", msg, "", False)
                        validateSaveCommand = False
                    Else
                        validateSaveCommand = True
                    End If

                Case "combinationkey"
                    If cboCombDuration1.SelectedIndex <> -1 Then duration1 = True
                    ' Both keys must be chosen. Missing either one is reported as "Key 1 and
                    ' Key 2".
                    If (imgCboCombkey1.SelectedItem Is Nothing = False) And (imgCboCombkey2.SelectedItem Is Nothing = False) Then key1 = True

                    If (description = False) Or (command = False) Or (type = False) Or (duration1 = False) Or (key1 = False) Then
                        If description = False Then msg = msg & " Description,"
                        If command = False Then msg = msg & " Command Text,"
                        If type = False Then msg = msg & " Type,"
                        If duration1 = False Then msg = msg & " Duration,"
                        If key1 = False Then msg = msg & " Key 1 and Key 2,"
                        msg = Strings.Left(msg, Len(msg) - 1)

                        'the minimum amount of information has not been filled in
                        cb = openCustomMsgbox("Missing Required Information", "ok", msg, "", False)
                        validateSaveCommand = False
                    Else
                        'ensure that the interval between keys is less than the duration of the command
                        If LCase(lblDuration2.Text) <> "instantaneous" Then
                            'the second duration label contains something other than "instantaneous"
                            If getDuration((lblDuration2.Text)) >= getDuration((cboCombDuration1.Text)) Then
                                'the 2nd duration is larger than the 1st--ILLOGICAL!
                                msg = "The interval between keys cannot exceed the total length of the command"

                                ' The check uses >=, so an interval equal to the total
                                ' duration is refused as well as a longer one.
                                cb = openCustomMsgbox("Improper Timing", "ok", msg, "", False)

                                'bad entry--alert the user
                                validateSaveCommand = False

                            Else
                                validateSaveCommand = True

                            End If
                        Else
                            ' An "instantaneous" interval, in any case, skips the timing
                            ' comparison and always passes.
                            validateSaveCommand = True
                        End If
                    End If
                ' An unknown sType is refused without any message to the user.
                Case Else
                    'none of the above
                    validateSaveCommand = False
            End Select

        Catch ex As Exception
            ' On an error the function returns its default of False, so the command is not
            ' saved.
            RuntimeError("daltavo Error", _
                    ex.Message & vbNewLine & _
                    "fGPC_VSC" & vbNewLine & _
                    "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function

    ''' <summary>
    ''' This is the full reset to the starting view: every editing panel is hidden, the message
    ''' is cleared and only pctDefault is shown.
    ''' </summary>
    Private Sub displayDefaultPanel()
        pctNew.Visible = False
        pctCommandType.Visible = False

        pctMacro.Visible = False
        pctKeyCombination.Visible = False
        pctSingleKey.Visible = False
        lblMessage.Text = ""
        pctMessage.Visible = False
        pctDefault.Visible = True
    End Sub

    Private Sub btnHelp_Click() Handles btnHelp.Click
        Dim hwnd As Integer
        hwnd = Me.Handle.ToInt32
        Dim lngRet As Integer
        ' The text after "::/" picks the topic inside the compiled help file next to the
        ' program. The return value is not used.
        lngRet = HtmlHelp(hwnd, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_gaming.html", 0, 0)
    End Sub

    ''' <summary>
    ''' The three delete buttons all run the same shared delete routine.
    ''' </summary>
    Private Sub btnDelete1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete1.Click
        btnDelete_Click()
    End Sub

    Private Sub btnDelete2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete2.Click
        btnDelete_Click()
    End Sub

    Private Sub btnDelete3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete3.Click
        btnDelete_Click()
    End Sub

    Private Sub linkNew_LinkClicked(ByVal sender As System.Object, ByVal e As LinkLabelLinkClickedEventArgs)
        btnNew_Click()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As LinkLabelLinkClickedEventArgs)
        btnPrintProfile_Click()
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As LinkLabelLinkClickedEventArgs)
        ' This opens the same gaming help topic as the help button.
        btnHelp_Click()
    End Sub

    Private Sub LinkLabel1_LinkClicked_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim hwnd As Integer
        hwnd = Me.Handle.ToInt32
        Dim lngRet As Integer
        ' This opens a different topic in the same help file as btnHelp.
        lngRet = HtmlHelp(hwnd, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_ventrilo.html", 0, 0)
    End Sub
End Class
