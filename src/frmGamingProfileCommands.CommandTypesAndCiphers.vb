' Loads a chosen gaming command into the form's editors, switches between the macro, single-key
' and key-combination panels, and removes a command from the profile's grammar XML. A click on the
' list finds the matching entry in the shared lGameCommands list and strips the outer characters
' off its keystroke string. It splits that string into "][" segments and each segment into "||"
' fields. Key fields go to setCboKey, which maps them back through deCipher, and "start-end"
' duration fields go to setCboDuration, which turns the span into a combo index through
' convertDuration. Most routines report exceptions through Utilities.RuntimeError with a short
' location code and do not rethrow.
#Region "Imports"

Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Microsoft.VisualBasic

Imports System.Xml
#End Region

Partial Friend Class frmGamingProfileCommands
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region
#Region "Controls"
#End Region
#Region "loading and unloading"
    ''' <summary>
    ''' Builds the grammar file path from dataFilesLoc and the current profile's cpg name, then
    ''' loads it. It takes the first "L" element and removes the first child whose inner text equals
    ''' the focused list item's text, then saves. If nothing matches, the file is saved unchanged.
    ''' If there is no "L" element, Item(0) returns Nothing, the ChildNodes access throws, and the
    ''' error is reported.
    ''' </summary>
    Private Sub deleteCommandFromGrammarFile()
        Try

            Dim xDoc As XmlDocument
            Dim gDoc As String
            Dim xColl As XmlNodeList
            Dim xRoot As XmlElement
            Dim xNode2 As XmlElement
            Dim xmlToBeRemoved As XmlNode
            Dim thenode As XmlNode
            xDoc = New XmlDocument
            gDoc = VersionControl.dataFilesLoc & "\" & lGameProfiles(ProfileIndex).cpg
            xDoc.Load(gDoc)
            xColl = xDoc.GetElementsByTagName("L")
            xRoot = xColl.Item(0)
            ' thenode and xRoot refer to the same element, so RemoveChild is called on the direct
            ' parent of each xNode2 being tested.
            thenode = xColl.Item(0)
            For Each xNode2 In xRoot.ChildNodes
                If xNode2.InnerText = lstViewGaming.FocusedItem.Text Then
                    xmlToBeRemoved = thenode.RemoveChild(xNode2)
                    ' Leaving right after the removal matters because RemoveChild changes the live
                    ' ChildNodes list being enumerated; it also means only the first matching
                    ' child is removed.
                    Exit For
                End If
            Next
            ' Writes back to the same path, overwriting the file that was loaded.
            xDoc.Save(gDoc)
            xColl = Nothing
            xRoot = Nothing
            xNode2 = Nothing
            xDoc = Nothing
        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbCrLf & "fGPC_DCFGF" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try


    End Sub
    ''' <summary>
    ''' Clears the shared duration list and the new-command flag so the form does not carry a
    ''' pending new command into its next use.
    ''' </summary>
    Private Sub frmProfileCommands_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed


        arDurationList = Nothing
        bNewCommand = False

    End Sub

    ''' <summary>
    ''' Matches the first selected list item by display name; with nothing selected,
    ''' SelectedItems.Item(0) throws and the error is reported rather than raised.
    ''' </summary>
    Private Sub lstViewGaming_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstViewGaming.Click
        Try

            ' An existing command is being shown, so its name is locked and bNewCommand is cleared
            ' to mark an edit rather than a creation.
            txtVoiceCommand.Enabled = False

            bNewCommand = False
            btnDelete1.Enabled = True
            btnDelete2.Enabled = True
            btnDelete3.Enabled = True
            Dim responses As String = ""
            Dim rgCharacters As String()
            Dim i As Short
            Dim j As Short
            'prefix
            Dim sPrefix As String = ""
            'suffix
            Dim sSuffix As String = ""
            Dim sInterval As String = ""
            Dim sInterval2 As String = ""
            Dim sArray As String()
            Dim rgGrammarOptions As String()
            ' Resets previous error message after any click
            lblMessage.Text = ""
            pctMessage.Visible = False
            Dim sKeystrokes As String = ""
            Dim sKey As String = ""
            Dim sMacroCommand As String = ""
            Dim sFullCommand As String = ""

            ' Each branch except "quit" ends the loop at the first command whose displayName
            ' matches.
            For Each oGameCommand In modPublicClassDeclarations.lGameCommands
                If oGameCommand.displayName = lstViewGaming.SelectedItems.Item(0).Text Then
                    txtVoiceCommand.Text = oGameCommand.displayName
                    txtDescription.Text = oGameCommand.description

                    ' Setting Checked raises optMacro_CheckedChanged only when the value actually
                    ' changes; that handler reloads the combos, resets their text and clears
                    ' txtMacroCommand, so it has to run before the fields below are filled.
                    ' Disabling the other options stops the type of an existing command from being
                    ' switched.
                    If oGameCommand.type = "macro" Then
                        optMacro.Checked = True
                        optSingleKey.Checked = False
                        optKeyCombination.Checked = False

                        optMacro.Enabled = True
                        optSingleKey.Enabled = False
                        optKeyCombination.Enabled = False

                        sPrefix = oGameCommand.prefix
                        sSuffix = oGameCommand.suffix
                        sInterval = oGameCommand.interval1
                        sInterval2 = oGameCommand.interval2
                        ' Mid drops the first two and last two characters. For example,
                        ' "[[a||b][c||d]]" (14 characters) becomes "a||b][c||d", which splits into
                        ' "a||b" and "c||d". Field 0 of each segment is a duration range and field
                        ' 1 is a key. A keystroke string shorter than four characters gives Mid a
                        ' negative length, which throws.
                        responses = Mid(oGameCommand.keystrokes, 3, Len(oGameCommand.keystrokes) - 4)
                        sArray = Split(responses, "][")

                        Call setCboKey(imgCboSuffix, sSuffix)
                        Call setCboKey(imgCboPrefix, sPrefix)



                        For i = 0 To UBound(sArray)
                            'each array contains a unique command - i.e. attack, focus
                            'During the loop, we need to elimiate the prefix and suffix as well
                            rgCharacters = Split(sArray(i), "||")
                            ' A first segment whose key equals the prefix is skipped, and any
                            ' segment equal to the suffix is skipped; the rest are joined. With
                            ' prefix "p", suffix "s" and keys p, h, i, s, the macro text becomes
                            ' "hi". Keys are compared in stored form here, unlike setCboKey, which
                            ' deciphers first.
                            If rgCharacters(1) = sPrefix And Len(rgCharacters(1)) = Len(sPrefix) And i = 0 Then
                            ElseIf rgCharacters(1) = sSuffix And Len(rgCharacters(1)) = Len(sSuffix) Then
                            Else
                                sMacroCommand = sMacroCommand & rgCharacters(1)
                            End If

                            ' Rewritten on every pass, so after the loop the box holds the full
                            ' joined text; the two interval labels likewise end with the same
                            ' value each pass sets.
                            txtMacroCommand.Text = sMacroCommand
                            If sInterval <> "" Then
                                lblMacroDuration1.Text = getDurationReverse(oGameCommand.interval1)
                            End If
                            If sInterval2 <> "" Then
                                lblMacroDuration2.Text = getDurationReverse(oGameCommand.interval2)
                            End If
                        Next


                        pctNew.Visible = True
                        pctMacro.Visible = True
                        pctDefault.Visible = False
                        Exit For


                    ElseIf oGameCommand.type = "singlekey" Then
                        'need to choose option single key and pop the single choice combo as well
                        optMacro.Checked = False
                        optSingleKey.Checked = True
                        optKeyCombination.Checked = False

                        optMacro.Enabled = False
                        optSingleKey.Enabled = True
                        optKeyCombination.Enabled = False

                        ' Every segment sets the same two combos, so with several segments the
                        ' last one decides both the key and the duration.
                        responses = Mid(oGameCommand.keystrokes, 3, Len(oGameCommand.keystrokes) - 4)
                        sArray = Split(responses, "][")
                        For i = 0 To UBound(sArray)
                            'each array contains a unique command - i.e. attack, focus
                            rgCharacters = Split(sArray(i), "||")
                            Call setCboKey(imgCboSingle, rgCharacters(1))

                            Call setCboDuration(rgCharacters(0), cboSingleDuration)

                        Next


                        pctNew.Visible = True
                        pctSingleKey.Visible = True
                        pctDefault.Visible = False
                        Exit For


                    ElseIf oGameCommand.type = "keycombinationadvanced" Then
                        'need to choose option combination key and pop the combination key only.

                        imgCboCombkey1.Text = "Select A Key"
                        imgCboCombkey2.Text = "Select A Key"
                        imgCboCombkey3.Text = "Select A Key"

                        optMacro.Checked = False
                        optSingleKey.Checked = False
                        optKeyCombination.Checked = True

                        optMacro.Enabled = False
                        optSingleKey.Enabled = False
                        optKeyCombination.Enabled = True


                        responses = Mid(oGameCommand.keystrokes, 3, Len(oGameCommand.keystrokes) - 4)
                        lblDuration2.Text = getDurationReverse(oGameCommand.interval1)


                        sArray = Split(responses, "][")

                        ' Keeps the first segment aside so its duration, not a later segment's,
                        ' sets cboCombDuration1 after the loop.
                        rgGrammarOptions = Split(sArray(0), "||")
                        For i = 0 To UBound(sArray)
                            'each array contains a unique command - i.e. attack, focus
                            'The first character will just be the delay

                            rgCharacters = Split(sArray(i), "||")
                            ' In the advanced form, segment i fills combo i+1. Segments past the
                            ' third are ignored, and if one segment holds several key fields, the
                            ' last one wins in its combo.
                            For j = 1 To UBound(rgCharacters)
                                If i = 0 Then
                                    Call setCboKey(imgCboCombkey1, rgCharacters(j))
                                End If

                                If i = 1 Then
                                    Call setCboKey(imgCboCombkey2, rgCharacters(j))
                                End If

                                If i = 2 Then
                                    Call setCboKey(imgCboCombkey3, rgCharacters(j))
                                End If
                            Next

                        Next

                        Call setCboDuration(rgGrammarOptions(0), cboCombDuration1)


                        pctNew.Visible = True
                        pctKeyCombination.Visible = True
                        pctDefault.Visible = False
                        Exit For
                    ElseIf oGameCommand.type = "keycombination" Then
                        'need to choose option combination key and pop the combination key only.

                        optMacro.Checked = False
                        optSingleKey.Checked = False
                        optKeyCombination.Checked = True

                        optMacro.Enabled = False
                        optSingleKey.Enabled = False
                        optKeyCombination.Enabled = True

                        imgCboCombkey1.Text = "Select A Key"
                        imgCboCombkey2.Text = "Select A Key"
                        imgCboCombkey3.Text = "Select A Key"

                        responses = Mid(oGameCommand.keystrokes, 3, Len(oGameCommand.keystrokes) - 4)
                        sArray = Split(responses, "][")
                        For i = 0 To UBound(sArray)
                            'each array contains a unique command - i.e. attack, focus
                            'The first character will just be the delay
                            rgCharacters = Split(sArray(i), "||")

                            ' In the plain form, key positions come from the fields inside each
                            ' segment: field 1 goes to combo 1, field 2 to combo 2 and field 3 to
                            ' combo 3. Further fields are ignored, and later segments overwrite
                            ' earlier ones.
                            For j = 1 To UBound(rgCharacters)
                                If j = 1 Then
                                    Call setCboKey(imgCboCombkey1, rgCharacters(j))
                                End If

                                If j = 2 Then
                                    Call setCboKey(imgCboCombkey2, rgCharacters(j))
                                End If

                                If j = 3 Then
                                    Call setCboKey(imgCboCombkey3, rgCharacters(j))
                                End If
                            Next

                        Next
                        ' After the loop rgCharacters still holds the last segment, so its range
                        ' decides the duration shown.
                        Call setCboDuration(rgCharacters(0), cboCombDuration1)

                        lblDuration2.Text = getDurationReverse(oGameCommand.interval1)


                        pctNew.Visible = True
                        pctKeyCombination.Visible = True
                        pctDefault.Visible = False
                        Exit For

                    ElseIf oGameCommand.type = "quit" Then
                        pctNew.Visible = False
                        pctCommandType.Visible = False
                        pctMacro.Visible = False
                        pctKeyCombination.Visible = False
                        pctSingleKey.Visible = False
                        lbltextmessagetitle.Text = "Cannot Delete A 'Quit' Speech Command"
                        lblMessage.Text = """" & UCase(oGameCommand.displayName) & """ causes daltavo to stop using this gaming profile. This command is created when you create a gaming profile, and cannot be changed or deleted afterwards, short of deleting the profile."
                        pctMessage.Visible = True
                        pctDefault.Visible = False


                    End If
                End If
            Next

        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbCrLf & "fGPC_LVG_C" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub

    ''' <summary>
    ''' The event also fires on unchecking, so work is done only when this option becomes checked.
    ''' eventSender.Checked is resolved late-bound on the sender object.
    ''' </summary>
    Private Sub optsinglekey_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optSingleKey.CheckedChanged
        Try
            If eventSender.Checked Then
                loadImageCombo(imgCboSingle)
                imgCboSingle.Parent = pctSingleKey
                imgCboSingle.BringToFront()
                imgCboSingle.Left = 100
                imgCboSingle.Top = 55

                imgCboSingle.Text = "Select A Key"
                imgCboSingle.Height = 45
                imgCboSingle.Width = 265
                imgCboSingle.Parent = pctSingleKey
                ' The duration items must exist before the click handler calls setCboDuration,
                ' because setting SelectedIndex past the item count throws.
                loadDurationCombo(cboSingleDuration)


                ChooseCommandType("singlekey")
            End If
        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbCrLf & "fGPC_OSK_CC" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try

    End Sub


    ''' <summary>
    ''' Stacks the three key combos 56 pixels apart (tops 112, 168 and 224) inside the combination
    ''' panel, each reset to "Select A Key".
    ''' </summary>
    Private Sub optKeyCombination_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optKeyCombination.CheckedChanged
        Try
            If eventSender.Checked Then
                loadImageCombo(imgCboCombkey1)
                imgCboCombkey1.Parent = pctKeyCombination
                imgCboCombkey1.BringToFront()
                imgCboCombkey1.Left = 104
                imgCboCombkey1.Top = 112

                imgCboCombkey1.Text = "Select A Key"
                imgCboCombkey1.Height = 45
                imgCboCombkey1.Width = 265
                imgCboCombkey1.Parent = pctKeyCombination

                loadImageCombo(imgCboCombkey2)
                imgCboCombkey2.Parent = pctKeyCombination
                imgCboCombkey2.BringToFront()
                imgCboCombkey2.Left = 104
                imgCboCombkey2.Top = 168

                imgCboCombkey2.Text = "Select A Key"
                imgCboCombkey2.Height = 45
                imgCboCombkey2.Width = 265
                imgCboCombkey2.Parent = pctKeyCombination

                loadImageCombo(imgCboCombkey3)
                imgCboCombkey3.Parent = pctKeyCombination
                imgCboCombkey3.BringToFront()
                imgCboCombkey3.Left = 104
                imgCboCombkey3.Top = 224

                imgCboCombkey3.Text = "Select A Key"
                imgCboCombkey3.Height = 45
                imgCboCombkey3.Width = 265
                imgCboCombkey3.Parent = pctKeyCombination

                loadDurationCombo(cboCombDuration1)

                ' Passes "combinationkey", which is the label ChooseCommandType recognizes, not
                ' the stored type names "keycombination" or "keycombinationadvanced".
                ChooseCommandType("combinationkey")
                ' Resets the duration label to a default; for an existing command the click
                ' handler overwrites it afterwards from interval1.
                lblDuration2.Text = "instantaneous"
            End If


        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbCrLf & "fGPC_OKC_CC" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try

    End Sub

    ''' <summary>
    ''' Places the prefix combo at top 32 and the suffix combo at top 152 in the macro panel and
    ''' clears the macro text. No duration combo is loaded for macros, whose intervals are shown
    ''' only as labels.
    ''' </summary>
    Private Sub optmacro_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optMacro.CheckedChanged
        Try

            If eventSender.Checked Then

                loadImageCombo(imgCboPrefix)
                imgCboPrefix.Parent = pctMacro
                imgCboPrefix.BringToFront()
                imgCboPrefix.Left = 104
                imgCboPrefix.Top = 32


                imgCboPrefix.Text = "Select A Key"
                imgCboPrefix.Height = 45
                imgCboPrefix.Width = 265
                imgCboPrefix.Parent = pctMacro

                loadImageCombo(imgCboSuffix)
                imgCboSuffix.Parent = pctMacro
                imgCboSuffix.BringToFront()
                imgCboSuffix.Left = 104
                imgCboSuffix.Top = 152

                imgCboSuffix.Text = "Select A Key"
                imgCboSuffix.Height = 45
                imgCboSuffix.Width = 265
                imgCboSuffix.Parent = pctMacro
                ChooseCommandType("macro")
                txtMacroCommand.Text = ""
            End If

        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbCrLf & "fGPC_OM_CC" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try

    End Sub
    ''' <summary>
    ''' Shows exactly one of the three editing panels for "macro", "singlekey" and "combinationkey";
    ''' "complexkey" and any other value leave the visibility unchanged.
    ''' </summary>
    Private Sub ChooseCommandType(ByRef sType As String)

        Select Case sType
            Case "macro"
                pctMacro.Visible = True
                pctSingleKey.Visible = False
                pctKeyCombination.Visible = False

            Case "singlekey"
                pctMacro.Visible = False
                pctSingleKey.Visible = True
                pctKeyCombination.Visible = False


            Case "combinationkey"
                pctMacro.Visible = False
                pctSingleKey.Visible = False
                pctKeyCombination.Visible = True

            Case "complexkey"

        End Select
    End Sub

    ''' <summary>
    ''' Searches arCiphers in order for the first entry whose codeFrom equals the text and returns
    ''' its codeTo. Empty input, no match, or a match whose codeTo is empty all return the input
    ''' unchanged. After a caught exception the function returns Nothing.
    ''' </summary>
    Private Function enCipher(ByRef stext As String) As String
        Try
            Dim i As Short
            Dim j As String = ""

            If Len(stext) >= 1 Then
                For i = 0 To UBound(arCiphers) - 1
                    If arCiphers(i).codeFrom = stext Then
                        j = arCiphers(i).codeTo
                        Exit For
                    End If
                Next
            End If
            If j = "" Then
                j = stext
            End If
            Return j
        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbCrLf & "fGPC_ECP" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try

    End Function

    ''' <summary>
    ''' The inverse lookup of enCipher: matches on codeTo and returns codeFrom, with the same
    ''' fallback to the input text when the input is empty or nothing matches.
    ''' </summary>
    Private Function deCipher(ByRef stext As String) As String
        Try
            Dim i As Short
            Dim j As String = ""

            If Len(stext) >= 1 Then
                For i = 0 To UBound(arCiphers) - 1
                    If arCiphers(i).codeTo = stext Then
                        j = arCiphers(i).codeFrom
                        Exit For
                    End If
                Next
            End If
            If j = "" Then
                j = stext
            End If
            Return j
        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbCrLf & "fGPC_DCP" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try

    End Function

    ''' <summary>
    ''' The result is used directly as a ComboBox SelectedIndex, so the duration combo needs at
    ''' least 20 items for a span of 80 to be selectable.
    ''' </summary>
    Public Function convertDuration(ByRef sIntervals As Short) As Short

        Try

            ' The spans 0 to 8 keep their value. 12, 16, 20, 24, 28, 32, 36 and 40 map to 9
            ' through 16, 48 maps to 17, 60 maps to 18 and 80 maps to 19. Any other span,
            ' including negatives, falls through and returns 0, which selects the first item.
            Select Case sIntervals
                Case 0, 1, 2, 3, 4, 5, 6, 7, 8
                    convertDuration = sIntervals
                Case 12
                    convertDuration = 9
                Case 16
                    convertDuration = 10
                Case 20
                    convertDuration = 11
                Case 24
                    convertDuration = 12
                Case 28
                    convertDuration = 13
                Case 32
                    convertDuration = 14
                Case 36
                    convertDuration = 15
                Case 40
                    convertDuration = 16
                Case 48
                    convertDuration = 17
                Case 60
                    convertDuration = 18
                Case 80
                    convertDuration = 19

            End Select

        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbCrLf & "fGPC_CD" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function
    ''' <summary>
    ''' The duration is stored as "start-end", and the span end minus start picks the combo entry.
    ''' For example, "4-12" gives 8 and selects index 8, and "10-22" gives 12 and selects index 9.
    ''' Text without "-" or with non-numeric parts throws inside the Try and is reported.
    ''' </summary>
    Private Sub setCboDuration(ByRef sDuration As String, ByRef cbo As System.Windows.Forms.ComboBox)
        Try 'Duration 1
            Dim sArray As String()
            Dim sDif As Short
            sArray = Split(sDuration, "-")
            'deduct sArray ( 0 ) from sArray (1)

            sDif = CShort(sArray(1)) - CShort(sArray(0))
            ' An index beyond the combo's item count throws ArgumentOutOfRangeException, which is
            ' caught here, leaving the previous selection in place.
            cbo.SelectedIndex = convertDuration(sDif)

        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbCrLf & "fGPC_SCD" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub
    ''' <summary>
    ''' Turns a stored key back into its display text with deCipher, then selects the first combo
    ''' item whose Text matches. With no match the selection is untouched, so the combo keeps the
    ''' "Select A Key" text set by the option handlers.
    ''' </summary>
    Private Sub setCboKey(ByRef iCbo As ComboIcon, ByRef key As String)
        Try
            Dim i As Short
            Dim sKey As String
            sKey = deCipher(key)
            For i = 0 To iCbo.Items.Count - 1
                If iCbo.Items.Item(i).Text = sKey Then
                    iCbo.SelectedIndex = i
                    Exit For
                End If
            Next


        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbCrLf & "fGPC_SCK" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub
#End Region
End Class
