' Saves a downloaded profile under a new name and new start and quit commands. The Save handler
' loads the profile XML left in frmImportExportProfile.sRevisedDownloadProfile and rewrites the
' profile element and the quit command entries. It then hands the serialized XML to
' ImportExportProfile.checkForProfileConflicts and reports the outcome from
' gaming.arProfileConflicts.
Option Strict Off
Option Explicit On
Imports System.Xml
Friend Class frmProfilesSaveDownload
	Inherits System.Windows.Forms.Form


	
	Private Sub btnSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSave.Click
        Try

            ' Only truly empty fields block the save, so whitespace-only text passes; nothing in
            ' the XML is touched before this check.
            If txtNewEndCommand.Text = "" Or txtNewStartCommand.Text = "" Or txtNewName.Text = "" Then
                Call Utilities.callTimedDialog("Please fill out all the information before saving", "", 4000, True)
                

                Exit Sub
            Else
            End If

            Dim sXMLContents As String = ""
            ' The source XML must already be set on frmImportExportProfile before Save is clicked.
            sXMLContents = frmImportExportProfile.sRevisedDownloadProfile
            Dim oldFriendlyName As String = ""
            Dim newFriendlyName As String = ""
            Dim newStartCommand As String = ""
            Dim newStopCommand As String = ""
            newFriendlyName = txtNewName.Text
            newStartCommand = txtNewStartCommand.Text
            newStopCommand = txtNewEndCommand.Text
            Dim oProfileData As New XmlDocument
            oProfileData = New XmlDocument
            oProfileData.LoadXml(sXMLContents)


            Dim profileLst As XmlNodeList = oProfileData.GetElementsByTagName("profile")
            'There is only one node for the profile
            Dim nodeProfile As XmlElement = CType(profileLst(0), Xml.XmlElement)
            nodeProfile.SetAttribute("d", newFriendlyName)

            'Change the command used to start the profile
            nodeProfile.SetAttribute("sc", newStartCommand)
            ' Assigning InnerText replaces all the element's child nodes with one text node
            ' holding the start command.
            nodeProfile.InnerText = newStartCommand

            ' The file names come from the new name, so "Racing" gives "Racing.xml" and
            ' "Racing_commands.xml".
            nodeProfile.SetAttribute("cpg", newFriendlyName & ".xml")
            nodeProfile.SetAttribute("cpc", newFriendlyName & "_commands.xml")

            Dim commandLst As XmlNodeList = oProfileData.GetElementsByTagName("c")
            Dim node As XmlNode
            'Change the key quit key
            For Each node In commandLst
                nodeProfile = CType(node, Xml.XmlElement)
                ' Only the first command keyed [[quit]] is changed; its old text is kept so the
                ' matching p entry can be found below.
                If nodeProfile.GetAttribute("k") = "[[quit]]" Then
                    oldFriendlyName = nodeProfile.InnerText
                    nodeProfile.SetAttribute("d", newStopCommand)
                    nodeProfile.SetAttribute("e", newStopCommand)
                    nodeProfile.InnerText = newStopCommand
                    Exit For
                End If
            Next

            'Get the s quit
            commandLst = oProfileData.GetElementsByTagName("p")
            For Each node In commandLst
                ' If no quit command was found, oldFriendlyName stays empty and the first p with
                ' empty text is the one rewritten.
                If node.InnerText = oldFriendlyName Then
                    node.InnerText = newStopCommand
                    Exit For
                End If
            Next
            sXMLContents = oProfileData.InnerXml
            Call ImportExportProfile.checkForProfileConflicts(sXMLContents)
            frmProgressBar.prgUpdate.Value = 90

            ' An empty name in the first conflict entry is read as no conflict.
            If gaming.arProfileConflicts(0).ProfileName = "" Then
                Call Utilities.callTimedDialog("The profile has been downloaded.", "", 4000, True)
            Else
                Call Utilities.callTimedDialog("There was conflict with an existing profile.", "", 4000, True)
            End If

            Me.Close()
            Exit Sub
        Catch ex As Exception
            ' On any exception the form stays open and the message and stack trace are reported.
            Call Utilities.RuntimeError("daltavo Error", ex.Message & vbCrLf & "fGPCo_BS_C" & vbCrLf & "err", "", "", ex.StackTrace, "", False)

            
        End Try

	End Sub
	
	
End Class
