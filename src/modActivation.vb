''' <summary>
''' Handles license activation and deactivation against the vendor's activation web service and
''' keeps menus and option controls in step with the result. activateThisCopy posts the email and
''' order id typed into frmActivation along with the stored unique id, checks the server's XML
''' reply, and on success packs those details into a fixed-layout string that is encrypted and
''' stored in the INI file. deactivateThisCopy decrypts that string, unpacks it through
''' getRegistrationInfo, posts a deactivation, and on success overwrites the stored key with the
''' marker "x". Both routines then set oManageTrial.eRegistrationState and call
''' manageActivationMenus so the menus match the new state.
''' </summary>
Module modActivation
    ''' <summary>
    ''' Starts True and is set True again after a successful activation; deactivation in this module
    ''' does not reset it.
    ''' </summary>
    Public bIsRegistered As Boolean = True
    Public RegFlag As Boolean
    ''' <summary>
    ''' Deactivation replaces this with RTType.standard.
    ''' </summary>
    Public sRegistrationType As String = "registered_no_key"

    ''' <summary>
    ''' Premium state (1) allows deactivation and hides the upgrade path, standard states (2 and 3)
    ''' do the reverse, and any other value leaves both menu items as they were.
    ''' </summary>
    Sub manageActivationMenus()
        Try

        
            Select Case oManageTrial.eRegistrationState
                Case 1
                    'premium
                    Mouse.DeactivateThisComputerToolStripMenuItem.Enabled = True
                    Mouse.mnuUpgradeActivate.Enabled = False

                Case 2, 3
                    'standard
                    Mouse.DeactivateThisComputerToolStripMenuItem.Enabled = False
                    Mouse.mnuUpgradeActivate.Enabled = True

            End Select


        Catch ex As Exception
            ' The short code in the message identifies which routine failed, since every handler
            ' in this module reports through the same RuntimeError title.
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mAcMAM" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub
    Function setPremiumUseDate() As Boolean
        Dim sFirstUseDay As String
        Dim sFirstUseMonth As String
        Dim sFirstUseYear As String
        Try
            Dim dFirstUseDate As Date
            ' The stored date is read only while the first premium use date is not yet marked as
            ' set.
            If bFirstPremiumUseDateSet = False Then
                sFirstUseDay = readINI("date", "firstpremiumuseday", "", 100)
                sFirstUseMonth = readINI("date", "firstpremiumusemonth", "", 100)
                sFirstUseYear = readINI("date", "firstpremiumuseyear", "", 100)
                ' DateSerial is reached only when all three INI parts are present, because an
                ' empty string cannot convert to a year, month or day.
                If sFirstUseDay <> "" And sFirstUseMonth <> "" And sFirstUseYear <> "" Then
                    dFirstUseDate = DateSerial(sFirstUseYear, sFirstUseMonth, sFirstUseDay)
                End If
                If IsDBNull(dFirstUseDate) Then
                    writeINI("date", "firstpremiumuseday", sFirstUseDay)
                    writeINI("date", "firstpremiumusemonth", sFirstUseMonth)
                    writeINI("date", "firstpremiumuseyear", sFirstUseYear)
                End If
            End If

        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "maSPUD" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Needs an activation key stored by activateThisCopy, because the email, order id and unique
    ''' id sent to the server come from that key and not from any form.
    ''' </summary>
    Sub deactivateThisCopy()
        On Error GoTo ErrorHandler
        Dim sActivationKey As String
        Dim sServerResponse As String
        ' sAString records the last step reached, so an error message ending in, for example,
        ' "a5:3" shows that the request timed out while waiting for the response.
        Dim sAString As String
        Dim sOrderId As String = ""
        Dim sUid As String = ""
        Dim sEmail As String = ""
        Dim aData As Byte()
        Dim oWriteStream As IO.Stream
        Dim oHttpWRequest As Net.HttpWebRequest
        Dim oAsciiEncoder As System.Text.ASCIIEncoding
        Dim oHttpWResponse As Net.HttpWebResponse
        Dim oXmlDocument As Xml.XmlDocument
        Dim oRoot As Xml.XmlElement
        Dim oReadStream As IO.StreamReader
        sAString = "a1"
        ' The stored value is either the encrypted activation key or "x", which both the default
        ' here and a successful deactivation write to mean not activated.
        sActivationKey = readINI("Willamette", "Tillamook", "x", 5000)
        sAString = "a-1"
        Dim oRegistration As cRegistration
        ' An encrypted key built from the 982-character layout is far longer than 500 characters,
        ' so a shorter value is treated as no activation.
        If sActivationKey <> "" And sActivationKey <> "x" And sActivationKey.Length > 500 Then
            sAString = "a-2"
            sActivationKey = oCrypt.DecryptMessage(sActivationKey)
            oRegistration = New cRegistration
            getRegistrationInfo(oRegistration, sActivationKey)
            sAString = "a-3"
            sEmail = oRegistration.email
            sOrderId = oRegistration.orderid
            sUid = oRegistration.uniqueid
            oRegistration = Nothing
        Else
            'registration not stored --> comptuter not activated
            callTimedDialog("Not Activated", _
                            "This copy of daltavo is has not yet been activated", _
                            10000, True)

            Exit Sub
        End If
        ' The value read here is replaced by the server response before it is ever used.
        sServerResponse = readINI("Yazoo", "Random", "abc", 50)
        sAString = "a1"
        oXmlDocument = New Xml.XmlDocument
        sAString = "a2"
        oAsciiEncoder = New System.Text.ASCIIEncoding
        ' Uses the same endpoint as activateThisCopy; the action field in the posted body tells
        ' the server which operation to perform.
        oHttpWRequest = CType(System.Net.WebRequest.Create("https://www.vendor.example/2.0_activations/activation.php"), Net.HttpWebRequest)
        sAString = "a3"
        ' Values are joined as they are without URL encoding, so an email or order id containing &
        ' or = would split into extra form fields.
        aData = oAsciiEncoder.GetBytes("email=" & sEmail & _
                                       "&orderid=" & sOrderId & _
                                       "&uniqueid=" & sUid & _
                                       "&action=deactivation")

        oHttpWRequest.Method = "POST"
        oHttpWRequest.ContentType = "application/x-www-form-urlencoded"
        oHttpWRequest.ContentLength = aData.Length
        ' A 3500 ms timeout keeps the UI from blocking long; when it is exceeded the request
        ' throws and the "timed out" branch of the handler takes over.
        oHttpWRequest.Timeout = 3500
        oHttpWRequest.KeepAlive = False
        sAString = "a4"
        oWriteStream = oHttpWRequest.GetRequestStream()
        oWriteStream.Write(aData, 0, aData.Length)
        oWriteStream.Close()
        sAString = "a5"
        oHttpWResponse = CType(oHttpWRequest.GetResponse(), Net.HttpWebResponse)

        sAString = "a6"
        debuglist("Status Code: " & oHttpWResponse.StatusCode)
        ' Logs every response header to the debug list to help trace server-side problems.
        For i As Integer = 0 To oHttpWResponse.Headers.Count - 1
            debuglist(String.Format("Header Name:{0}, Header value :{1}", oHttpWResponse.Headers.Keys(i), oHttpWResponse.Headers.Item(i)))

        Next
        oReadStream = New IO.StreamReader(oHttpWResponse.GetResponseStream())

        sServerResponse = oReadStream.ReadToEnd
        ' StatusCode is still read after Close, because it belongs to the response object and not
        ' to the closed stream.
        oHttpWResponse.Close()


        sAString = "a7"
        debuglist("Server Response: " & sServerResponse)
        debuglist("updater2:   " & GetTickCount())
        ' HttpWebRequest normally throws on error statuses, so most failures arrive at the handler
        ' as "The remote server returned an error"; this check catches any other non-OK status
        ' that gets through.
        If oHttpWResponse.StatusCode <> Net.HttpStatusCode.OK Then
            callTimedDialog("Problem Connecting", "There was a problem activating daltavo through the internet.  Please try again later or contact us at info@vendor.example", 10000, True)
            Exit Sub
        End If


        sAString = "a8"
        oXmlDocument.LoadXml(sServerResponse)
        sAString = "a9"
        ' The reply is expected to hold an activation element whose type, result and number
        ' attributes decide the outcome.
        oRoot = CType(oXmlDocument.SelectSingleNode("//activation"), Xml.XmlElement)

        sAString = "a10"
        If oRoot.GetAttribute("type") = "deactivation" Then

            sAString = "a11"
            If oRoot.GetAttribute("result") = "success" Then
                sAString = "a12"
                If frmProgressBar2.Visible = True Then
                    frmProgressBar2.Close()
                End If
                callTimedDialog("daltavo Deactivated", "You have freed a license for daltavo.  Use this license to activate daltavo on another computer, or you can re-activate this computer later.", 10000, True)
                ' Writing "x" clears the key, so a later deactivation stops at the length check
                ' and a later activation starts fresh.
                writeINI("Willamette", "Tillamook", "x")
                sRegistrationType = RTType.standard
                oManageTrial.eRegistrationState = RegStateType.standard
                frmAbout.lblEdition.Text = "Standard Edition"
                manageActivationMenus()
                bDemoExpired = False
            Else
                'deactivation failed
                Select Case oRoot.GetAttribute("number")
                    Case "210"
                        '210 = this computer is not listed as activated
                        callTimedDialog("Cannot Deactivate", "This computer is not listed in our records as having been activated.", 10000, True)
                        Exit Sub

                End Select
            End If
        End If

        Exit Sub


ErrorHandler:
        ' Error 5 with one of the known network message prefixes gets a connection message tagged
        ' :1 to :5, while anything else is reported as a runtime error tagged :6. The prefix tests
        ' rely on each description being at least as long as the prefix it is compared with.
        If Err.Number = 5 And (Err.Description.ToString.Substring(0, 39) = "The remote name could not be resolved: ") Then

            sAString = sAString & ":1"
            callTimedDialog("Problem Connecting", "Unable to activate daltavo.  Please check to make sure that you are connected to the internet. " & sAString, 10000, True)
        ElseIf Err.Number = 5 And (Err.Description.ToString.Substring(0, 36) = "The remote server returned an error:") Then
            sAString = sAString & ":2"
            callTimedDialog("Problem Connecting", "Unable to activate daltavo.  Please check to make sure that you are connected to the internet. " & sAString, 10000, True)
        ElseIf Err.Number = 5 And (Err.Description.ToString.Substring(0, 27) = "The operation has timed out") Then
            sAString = sAString & ":3"
            callTimedDialog("Problem Connecting", "Unable to activate daltavo.  Please check to make sure that you are connected to the internet. " & sAString, 10000, True)

        ElseIf Err.Number = 5 And (Err.Description.ToString.Substring(0, 23) = "The request was aborted") Then
            sAString = sAString & ":4"
            callTimedDialog("Problem Connecting", "Unable to activate daltavo.  Please check to make sure that you are connected to the internet. " & sAString, 10000, True)
        ElseIf Err.Number = 5 And (Err.Description.ToString.Substring(0, 38) = "Unable to connect to the remote server") Then
            sAString = sAString & ":5"
            callTimedDialog("Problem Connecting", "Unable to activate daltavo.  Please check to make sure that you are connected to the internet. " & sAString, 10000, True)
        Else
            sAString = sAString & ":6"
            RuntimeError("daltavo Error", Err.Number & ": " & Err.Description & vbCrLf & "FmouPT " & sAString & vbCrLf & "fmActCD", "", "", "", "", False)
        End If
        debuglist("Error#=" & Err.Number)
        debuglist("Error=" & Err.Description)

        Exit Sub
        Resume Next
    End Sub
    ''' <summary>
    ''' Returns True only when the server reports success and echoes back this computer's unique id.
    ''' Server errors 110 to 150 and handled network errors return False, and any other outcome
    ''' reaches Exit Function, which leaves the Boolean at its default of False.
    ''' </summary>
    Function activateThisCopy() As Boolean
        Dim sServerResponse As String
        On Error GoTo ErrorHandler
        Dim sAString As String = "a1"

        ' The unique id is read from the INI file and sent to the server, and the echoed copy must
        ' match it before the activation is accepted.
        Dim sUID As String = readINI("Yazoo", "Random", "abc", 50)
        Dim oXmlDocument As New Xml.XmlDocument
        Dim oRoot As Xml.XmlElement
        Dim aData As Byte()
        Dim oWriteStream As IO.Stream
        Dim oHttpWRequest As Net.HttpWebRequest

        Dim oHttpWResponse As Net.HttpWebResponse
        sAString = "a2"
        Dim oAsciiEncoder As New System.Text.ASCIIEncoding

        oHttpWRequest = CType(System.Net.WebRequest.Create("https://www.vendor.example/2.0_activations/activation.php"), System.Net.HttpWebRequest)
        sAString = "a3"

        'Encode the POST data.
        aData = oAsciiEncoder.GetBytes("email=" & frmActivation.txtEmail.Text & _
                                       "&orderid=" & frmActivation.txtOrder.Text & _
                                       "&uniqueid=" & sUID & _
                                       "&action=activation" & _
                                       "&softwareid=" & CType(RegId.daltavo, String))


        oHttpWRequest.Method = "POST"
        oHttpWRequest.ContentType = "application/x-www-form-urlencoded"
        oHttpWRequest.ContentLength = aData.Length
        oHttpWRequest.Timeout = 3500
        oHttpWRequest.KeepAlive = False

        'POST the data.
        sAString = "a4"
        oWriteStream = CType(oHttpWRequest.GetRequestStream(), IO.Stream)
        oWriteStream.Write(aData, 0, aData.Length)
        oWriteStream.Close()

        'Get response.
        sAString = "a5"
        oHttpWResponse = CType(oHttpWRequest.GetResponse(), System.Net.HttpWebResponse)

        sAString = "a6"
        debuglist("Status Code: " & oHttpWResponse.StatusCode)
        For i As Integer = 0 To oHttpWResponse.Headers.Count - 1
            debuglist(String.Format("Header Name:{0}, Header value :{1}", oHttpWResponse.Headers.Keys(i), oHttpWResponse.Headers.Item(i)))
        Next
        Dim oReadStream As New IO.StreamReader(oHttpWResponse.GetResponseStream())
        sServerResponse = oReadStream.ReadToEnd
        oHttpWResponse.Close()


        sAString = "a7"
        debuglist("Server Response: " & sServerResponse)
        debuglist("updater2:   " & GetTickCount())
        If oHttpWResponse.StatusCode <> Net.HttpStatusCode.OK Then
            callTimedDialog("Problem Connecting", "There was a problem activating daltavo through the internet.  Please try again later or contact us at info@vendor.example", 10000, True)
            Exit Function
        End If


        sAString = "a8"
        oXmlDocument.LoadXml(sServerResponse)
        sAString = "a9"
        oRoot = CType(oXmlDocument.SelectSingleNode("//activation"), Xml.XmlElement)

        sAString = "a10"

        If oRoot.GetAttribute("type") = "activation" Then
            sAString = "a11"

            If oRoot.GetAttribute("result") = "success" Then
                ' The server returns the unique id with each character code raised by one, so
                ' unShift must restore it before the comparison; a mismatch skips the success
                ' branch and returns False.
                If sUID = unShift(oRoot.InnerText) Then
                    'succeed
                    Dim sLenUuid As Integer
                    Dim sLenEmail As Integer
                    Dim sLenOrder As Integer
                    Dim sLenActivation As Integer
                    Dim sRS As String
                    Dim sLens As String
                    Dim sUnenc As String
                    Dim sEnc As String
                    ' Random lowercase filler pads each field to a fixed width so
                    ' getRegistrationInfo can find every field at a known offset.
                    sRS = RandomString(1000, True)



                    sLenUuid = sUID.Length
                    sLenEmail = frmActivation.txtEmail.Text.Length
                    sLenOrder = frmActivation.txtOrder.Text.Length

                    sLenActivation = 1
                    sLens = sLenUuid.ToString.PadLeft(4, "0"c) & sLenEmail.ToString.PadLeft(4, "0"c) & sLenOrder.ToString.PadLeft(4, "0"c) & sLenActivation.ToString.PadLeft(4, "0"c)

                    ' The 16-character header plus 166 filler characters puts the email at offset
                    ' 182.
                    sUnenc = sLens & sRS.Substring(0, 166)
                    ' Each 200-character slot holds the field followed by filler, so the email
                    ' occupies 182 to 381 and the order id starts at 382; a field over 200
                    ' characters gives a negative Substring length and fails.
                    sUnenc = sUnenc & frmActivation.txtEmail.Text & sRS.Substring(200, 200 - sLenEmail)
                    sUnenc = sUnenc & frmActivation.txtOrder.Text & sRS.Substring(400, 200 - sLenOrder)
                    ' The activation flag "1" plus 199 filler characters fills 582 to 781, so the
                    ' unique id starts at 782 and the whole key is 982 characters long.
                    sUnenc = sUnenc & sLenActivation & sRS.Substring(600, 199)
                    sUnenc = sUnenc & sUID & sRS.Substring(800, 200 - sUID.Length)

                    ' Only the encrypted form is written to the INI file; deactivateThisCopy
                    ' decrypts it with the same oCrypt object.
                    sEnc = oCrypt.EncryptMessage(sUnenc)
                    writeINI("Willamette", "Tillamook", sEnc)
                    sAString = "a12"
                    If frmProgressBar2.Visible = True Then
                        frmProgressBar2.Close()
                    End If
                    frmActivation.Close()
                    ' Lets the closed forms finish processing before the browser message window
                    ' opens.
                    Application.DoEvents()
                    frmBrowserMessage.Tag = ""
                    frmBrowserMessage.WebBrowser1.Navigate(dataFilesLoc & "\pages\activation\activation.html")
                    sAString = "a13"
                    frmBrowserMessage.Show()
                    oManageTrial.eRegistrationState = RegStateType.premium


                    frmAbout.lblEdition.Text = "Premium Edition"
                    manageActivationMenus()
                    bIsRegistered = True
                    ' Re-enables the option controls on the main form now that the copy is
                    ' premium.
                    manageOptionControls(True)


                    bDemoExpired = False


                    Return True

                End If
            Else
                'activationb failed
                Select Case oRoot.GetAttribute("number")
                    Case "110"
                        '110 = email invalid
                        callTimedDialog("Email Invalid", "The email you used could not be found in our records.  Please check and retype the email address", 10000, True)
                        Return False
                    Case "120"
                        ' 120 = order invalid
                        callTimedDialog("Order ID Invalid", "The order id you used could not be found in our records.  Please check and retype the order id", 10000, True)
                        Return False
                    Case "130"
                        '130 = no available licenses
                        callTimedDialog("No Available Licenses", "I'm sorry, you do not have enough free licenses of daltavo to register this copy.  Please deactivate a copy or puchase another license at http://www.vendor.example", 10000, True)
                        Return False
                    Case "140"
                        '140 = already activated

                        callTimedDialog("Already Activated", "This computer has already been activated.", 10000, True)
                        Return False

                    Case "150"
                        '150 = wrong Edition
                        callTimedDialog("Wrong Version Of daltavo", "You are trying to activate a version of daltavo that doesn't match the version that was bought with order number you entered.", 10000, True)
                        Return False

                End Select
            End If
        End If


        Exit Function

ErrorHandler:
        ' Descriptions shorter than 23 characters are reported as runtime errors first, because
        ' the Substring(0, 23) prefix tests below would throw on them.
        If Err.Description.ToString.Length < 23 Then
            sAString = sAString & ":6"
            RuntimeError("daltavo Error", Err.Number & ": " & Err.Description & vbCrLf & "fmActCAOth" & sAString, "", "", "", "", False)
            Return False
        End If

        ' All prefixes here are cut to 23 characters so one length check above protects every
        ' comparison.
        If Err.Number = 5 And (Err.Description.ToString.Substring(0, 23) = "The request was aborted") Then
            sAString = sAString & ":4"
            callTimedDialog("Problem Connecting", "Unable to activate daltavo.  Please check to make sure that you are connected to the internet. " & sAString, 10000, True)
            Return False
        ElseIf Err.Number = 5 And (Err.Description.ToString.Substring(0, 23) = "The operation has timed") Then
            sAString = sAString & ":3"
            callTimedDialog("Problem Connecting", "Unable to activate daltavo.  Please check to make sure that you are connected to the internet. " & sAString, 10000, True)
            Return False
        ElseIf Err.Number = 5 And (Err.Description.ToString.Substring(0, 23) = "The remote server retur") Then
            sAString = sAString & ":2"
            callTimedDialog("Problem Connecting", "Unable to activate daltavo.  Please check to make sure that you are connected to the internet. " & sAString, 10000, True)
            Return False
        ElseIf Err.Number = 5 And (Err.Description.ToString.Substring(0, 23) = "Unable to connect to th") Then
            sAString = sAString & ":5"
            callTimedDialog("Problem Connecting", "Unable to activate daltavo.  Please check to make sure that you are connected to the internet. " & sAString, 10000, True)
            Return False
        ElseIf Err.Number = 5 And (Err.Description.ToString.Substring(0, 23) = "The remote name could n") Then
            sAString = sAString & ":1"
            callTimedDialog("Problem Connecting", "Unable to activate daltavo.  Please check to make sure that you are connected to the internet. " & sAString, 10000, True)
            Return False
        Else
            sAString = sAString & ":6"
            RuntimeError("daltavo Error", Err.Number & ": " & Err.Description & vbCrLf & "fmActCA" & sAString, "", "", "", "", False)
        End If
        debuglist("Error#=" & Err.Number)
        debuglist("Error=" & Err.Description)

        Exit Function
        Resume Next

    End Function
    ''' <summary>
    ''' Builds size random capital letters from character codes near 65 to 90 (65 is "A") and
    ''' lowercases them when asked. A new Random seeded from the clock is created on each call, so
    ''' calls made within the same clock tick return the same string.
    ''' </summary>
    Private Function RandomString(ByVal size As Integer, ByVal lowerCase As Boolean) As String
        Try
            Dim builder As New System.Text.StringBuilder()
            Dim random As New Random()
            Dim ch As Char
            Dim i As Integer
            For i = 0 To size - 1
                ch = Convert.ToChar(Convert.ToInt32(26 * random.NextDouble() + 65))
                builder.Append(ch)
            Next i
            If lowerCase Then
                Return builder.ToString().ToLower()
            End If
            Return builder.ToString()

        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mAcRS" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function
    ''' <summary>
    ''' Reverses a shift of one character code, so "bcd" becomes "abc"; an empty source gives an
    ''' empty result.
    ''' </summary>
    Private Function unShift(ByRef sSource As String) As String
        Try
            Dim sChar As String
            sChar = ""
            Dim sEnc As String
            sEnc = ""
            For i As Integer = 1 To sSource.Length
                sChar = sSource.Substring(i - 1, 1)
                sEnc = sEnc & Chr(Asc(sChar) - 1)
            Next
            Return sEnc


        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mAcUS" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function
    ''' <summary>
    ''' Unpacks the decrypted key written by activateThisCopy, using the four lengths in its
    ''' 16-character header to slice each field from its fixed offset.
    ''' </summary>
    Public Sub getRegistrationInfo(ByRef oRegistation As cRegistration, ByRef sActivationKey As String)
        Try
            Dim iLenEmail As Integer
            Dim iLenOrderid As Integer
            Dim iLenUniqueid As Integer
            Dim iLenActivation As Integer

            ' The string slice converts implicitly to Integer, so "0036" gives a unique id length
            ' of 36.
            iLenUniqueid = sActivationKey.Substring(0, 4)
            iLenEmail = sActivationKey.Substring(4, 4)
            iLenOrderid = sActivationKey.Substring(8, 4)
            iLenActivation = CType(sActivationKey.Substring(12, 4), Integer)

            oRegistation.email = sActivationKey.Substring(182, iLenEmail)
            oRegistation.orderid = sActivationKey.Substring(382, iLenOrderid)

            ' Only an activation field of exactly "1" marks the registration as activated.
            Select Case sActivationKey.Substring(582, iLenActivation)
                Case "1"
                    oRegistation.activation = True
                Case Else
                    oRegistation.activation = False
            End Select
            oRegistation.uniqueid = sActivationKey.Substring(782, iLenUniqueid)

        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mACGRI" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try


    End Sub
    ''' <summary>
    ''' Turns the main form's settings and chat controls on or off together; activation passes True.
    ''' </summary>
    Sub manageOptionControls(ByRef bEnabled As Boolean)
        Try
            Mouse.cmdTabControl.Enabled = bEnabled
            Mouse.btnOption.Enabled = bEnabled
            Mouse.btnApplyNewSetting.Enabled = bEnabled
            Mouse.cmdAddChat.Enabled = bEnabled
            Mouse.cboChatList.Enabled = bEnabled
            Mouse.ckBalloons.Enabled = bEnabled
            Mouse.ckAutoStart.Enabled = bEnabled

        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mACMOC" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub

End Module
