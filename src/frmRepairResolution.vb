' Lists the custom voice commands that the repair step marked "tbd", lets the user resolve each
' one, and writes the results to two XML files. Load adds one row per flagged command, holding
' only the command text. A row counts as resolved once it has a second subitem: either "*Remove*"
' from cmdRemoveCommand_Click, or a value used as the command's URL/program/directory/action.
' btnSave_Click and the FormClosing handler both use this subitem count, so Save refuses to run
' while any row is unresolved, and closing with unresolved rows asks for confirmation. On save,
' removed commands are deleted from the grammar file named by Repair.cGram, and every other row is
' appended to commands_customfree.xml.
Option Strict Off
Option Explicit On

Partial Friend Class frmRepairResolution
	Inherits System.Windows.Forms.Form
	
	
	Private Sub btnSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSave.Click
		
		Try
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
			
			Dim objNode As Xml.XmlNode
			Dim objelement As Xml.XmlElement
			Dim strContext As String
			
			Dim xmldoc As New Xml.XmlDocument
			Dim xmldocCC As New Xml.XmlDocument
			'Firest make sure that everything that needs fixed is fixed
			For Each lstItm As ListViewItem In lvwConflicts.Items
				' A count of 1 means the row has only its command text, so no choice has been made
				' for it yet.
				If lstItm.SubItems.Count = 1 Then
					Dim strCaption As String
					strCaption = "Cannot Save - Some Custom Voice Commands Still Need To Be Fixed"
					Dim strmessage As String = "There are still custom voice commands that have problems.  Each item must have either a URL/ Program/ Directory or be marked 'Remove'."
					Dim timeoutvalue As Short = 5000
					
					Utilities.callTimedDialog(strCaption, strmessage, timeoutvalue, True)
					
					System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
					Exit Sub
				End If
			Next 
			' The files are loaded only after every row passes the check, so a refused save reads
			' and writes nothing.
			xmldoc.Load(Repair.dataFilesDir & "\" & Repair.cGram)
			
			xmldocCC.Load(Repair.dataFilesDir & "\commands_customfree.xml")
			
			For Each lstItm As ListViewItem In lvwConflicts.Items
				If lstItm.SubItems(1).Text = "*Remove*" Then
					
					'remove it from the XML document
					If Repair.installVersion = "beta" Then
						Dim CMD_XMLNodeList As Xml.XmlNodeList
						CMD_XMLNodeList = xmldoc.GetElementsByTagName("RULE")
						
						For Each cmd_node As Xml.XmlNode In CMD_XMLNodeList
							objelement = cmd_node
							' Only the attribute is lowercased, so a rule named "X6" or "x6"
							' matches.
							If LCase(objelement.GetAttribute("NAME")) = "x6" Then
								' Only the first child of the rule is searched, and its entries
								' are compared to the row text with case-sensitive matching.
								If cmd_node.ChildNodes.Item(0).ChildNodes.Count > 0 Then
									Dim counter As Short = 0
									For Each cmd_attrib As Xml.XmlNode In cmd_node.ChildNodes.Item(0).ChildNodes
										If cmd_attrib.InnerText = lstItm.Text Then 'this is it!
											objNode = cmd_attrib.ParentNode.RemoveChild(cmd_attrib)
											' Stops after the first matching entry, so a duplicate
											' entry with the same text is left in place.
											Exit For
										End If
									Next 
								End If
							End If
						Next 
						
					ElseIf Repair.installVersion = "classic" Then 
						Dim CMD_XMLNodeList As Xml.XmlNodeList
						CMD_XMLNodeList = xmldoc.GetElementsByTagName("RULE")
						
						For Each cmd_node As Xml.XmlNode In CMD_XMLNodeList
							objelement = cmd_node
							strContext = LCase(objelement.GetAttribute("NAME"))
							If strContext = LCase(lstItm.Text) Then 'this is it!
								' In classic installs a whole RULE is removed; its NAME and
								' the row's text are both lowercased before the comparison.
								objNode = cmd_node.ParentNode.RemoveChild(cmd_node)
								Exit For
							End If
						Next 
					End If
				Else 'add it to the custom commands file
					
					Dim cmdset_node As Xml.XmlNodeList
					cmdset_node = xmldocCC.GetElementsByTagName("cset")
					Dim cmdset_element As Xml.XmlElement
					' The new command always goes under the first "cset" element. If there is
					' none, AppendChild throws, the catch reports it, and neither file is saved.
					cmdset_element = cmdset_node(0)
					Dim cmd_element As Xml.XmlElement
					cmd_element = xmldocCC.CreateElement("c")
					' For example, a row "open mail" with "C:\mail.exe" becomes <c u="C:\mail.exe"
					' d="open mail">open mail</c>.
					cmd_element.SetAttribute("u", lstItm.SubItems(1).Text)
					cmd_element.SetAttribute("d", lstItm.Text)
					cmd_element.InnerText = lstItm.Text
					cmdset_element.AppendChild(cmd_element)
					'fix it and add it back
				End If
			Next 
			'now save the XML documents
			xmldoc.Save(Repair.dataFilesDir & "\" & Repair.cGram)
			' The grammar file is written first, so an exception here leaves it saved and the
			' custom file unchanged.
			xmldocCC.Save(Repair.dataFilesDir & "\commands_customfree.xml")
			
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
			' After a successful save every row has two subitems, so FormClosing raises no prompt.
			Me.Close()
		Catch excep As Exception
			Utilities.RuntimeError("daltavo Error", excep.Message & vbNewLine & "fRR_BS_C" & vbNewLine & "err", "", "", excep.StackTrace, "", False)
		End Try
	End Sub
	
	''' <summary>
	''' This button and a double-click on the list both open the same editor modally.
	''' </summary>
	Private Sub cmdEditCommand_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEditCommand.Click
		frmRepairCustomEdit.ShowDialog()
	End Sub
	
	Private Sub cmdRemoveCommand_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemoveCommand.Click
		Try
			Dim lstitm As ListViewItem
			' FocusedItem is Nothing when no row has focus. Reading its Text then throws, and the
			' catch reports the error.
			lstitm = lvwConflicts.FocusedItem
			
			Dim strcmd As String = lstitm.Text
			
			If lstitm.SubItems.Count > 0 Then
				lstitm.SubItems.Clear()
			End If
			lstitm.SubItems(0).Text = strcmd
			' The row now has two subitems, which Save and FormClosing treat as resolved, and Save
			' then takes the removal path for it.
			lstitm.SubItems.Add("*Remove*")
		Catch excep As Exception
			Utilities.RuntimeError("daltavo Error", excep.Message & vbNewLine & "fRR_CRC_C" & vbNewLine & "err", "", "", excep.StackTrace, "", False)
		End Try
	End Sub
	
	Private Sub frmRepairResolution_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		Try
			Dim delcounter As Boolean
			Dim lstitms As ListViewItem
			For Each lstitms In lvwConflicts.Items
				If lstitms.SubItems.Count = 1 Then
					delcounter = True
					Exit For
				End If
			Next 
			If delcounter Then
				Dim msgb As Short = MsgBox("There are still custom voice commands that have problems.  If you quit without recovering or removing them, you will be unable to use daltavo.  Are you sure you want to quit?", MsgBoxStyle.YesNo, "Quit Recovery?")
				System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
				' Answering No cancels the close. Yes lets the form close, and nothing is written
				' to either file.
				If msgb = MsgBoxResult.No Then
					e.Cancel = True
				End If
			End If
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		Catch excep As Exception
			Utilities.RuntimeError("daltavo Error", excep.Message & vbNewLine & "fRR_FC" & vbNewLine & "err", "", "", excep.StackTrace, "", False)
		End Try
	End Sub
	
	Private Sub frmRepairResolution_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Try
			' Clearing both items and columns first keeps a repeated load from duplicating either.
			lvwConflicts.Items.Clear()
			lvwConflicts.Columns.Clear()
			
			lvwConflicts.Columns.Insert(0, "Command", "Command", 100)
			lvwConflicts.Columns.Insert(1, "URL/Program/Directory/Action", "URL/Program/Directory/Action", 297)
			
			Dim strCMD As String
			Dim lngCntr As Long
			' Rows are added only for entries whose action is "tbd", and each row's text comes
			' from that entry.
			For lngCntr = 0 To UBound(Repair.arGramC)
				If Repair.arGramC(lngCntr).action = "tbd" Then 'this is an item that needs to be fixed
					Dim lstItm As ListViewItem
					lstItm = lvwConflicts.Items.Add(Repair.arGramC(lngCntr).text)
				End If
			Next 
		Catch excep As Exception
			Utilities.RuntimeError("daltavo Error", excep.Message & vbNewLine & "fRR_L" & vbNewLine & "err", "", "", excep.StackTrace, "", False)
		End Try
	End Sub
	
	Private Sub lvwConflicts_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvwConflicts.DoubleClick
		frmRepairCustomEdit.ShowDialog()
	End Sub
End Class
