' Stand-in for the maker's servers (profile sharing, licence activation, error reports, updates)
' and for the del.icio.us posts API: one HttpListener on 127.0.0.1. Everything it keeps is a plain
' file in the data folder, so it survives restarts.
' Usage: mono Server.exe [port] [datafolder]   (defaults: 8765 and ./standin-data)
' Data folder:
'   profiles/accounts/<user>.txt   password of an account made by register.php
'   profiles/shared/<id>.txt       a shared profile (the share form's fields, form-encoded)
'   errorreports/<time>.txt        one error report per file
'   update.xml                     the update its operator placed; without it the reply is empty
'   delicious/<user>.xml           that account's posts; delicious/<user>.password its password
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml

Module Server
	Private sData As String

	Private Const REGISTER_FORM As String = "<form method=""post"" action=""register.php"">" & _
		"<p>User (e-mail): <input name=""user""></p><p>Password: <input type=""password"" name=""password""></p>" & _
		"<p><input type=""submit"" value=""Register""></p></form>"

	Sub Main(ByVal args() As String)
		Dim sPort As String = "8765"
		sData = "standin-data"
		If args.Length > 0 Then sPort = args(0)
		If args.Length > 1 Then sData = args(1)
		sData = Path.GetFullPath(sData)
		Directory.CreateDirectory(sData)

		Dim listener As New HttpListener()
		listener.Prefixes.Add("http://127.0.0.1:" & sPort & "/")
		listener.Start()
		Console.WriteLine("listening on http://127.0.0.1:" & sPort & "/, data in " & sData)

		Do
			Dim ctx As HttpListenerContext = listener.GetContext()
			Dim resp As HttpListenerResponse = ctx.Response
			Dim sBody As String = ""
			Dim sDone As String
			resp.ContentType = "text/plain; charset=utf-8"
			Try
				sDone = Answer(ctx.Request, resp, sBody)
			Catch ex As Exception
				resp.StatusCode = 500
				sBody = "error"
				sDone = "failed: " & ex.Message
			End Try
			Dim b() As Byte = Encoding.UTF8.GetBytes(sBody)
			resp.ContentLength64 = b.Length
			resp.OutputStream.Write(b, 0, b.Length)
			resp.Close()
			Console.WriteLine(ctx.Request.HttpMethod & " " & ctx.Request.Url.AbsolutePath & " " & sDone)
		Loop
	End Sub

	''' <summary>
	''' Answers one request: sets the status and content type on resp, the reply text in sBody, and
	''' returns what was done, for the log line.
	''' </summary>
	Private Function Answer(ByVal req As HttpListenerRequest, ByVal resp As HttpListenerResponse, ByRef sBody As String) As String
		Dim f As Dictionary(Of String, String) = ParseForm(New StreamReader(req.InputStream, Encoding.UTF8).ReadToEnd())
		Dim sShared As String = Path.Combine(sData, "profiles", "shared")

		Select Case req.Url.AbsolutePath
			Case "/2.0_profiles/register.php"
				resp.ContentType = "text/html; charset=utf-8"
				If req.HttpMethod <> "POST" Then
					sBody = Page("Register", REGISTER_FORM)
					Return "register form shown"
				End If
				Dim sUser As String = Field(f, "user")
				If sUser = "" Or Field(f, "password") = "" Then
					sBody = Page("Register", "<p>User and password are both needed.</p>" & REGISTER_FORM)
					Return "no account made: user or password missing"
				End If
				Dim sAccount As String = AccountFile(sUser)
				If File.Exists(sAccount) Then
					sBody = Page("Register", "<p>That account already exists.</p>")
					Return "no account made: " & sUser & " exists"
				End If
				File.WriteAllText(sAccount, Field(f, "password"))
				sBody = Page("Register", "<p>Account " & WebUtility.HtmlEncode(sUser) & " created.</p>")
				Return "account created: " & sUser

			Case "/2.0_profiles/share.php"
				Dim sUser As String = Field(f, "email")
				Dim sAccount As String = AccountFile(sUser)
				If sUser = "" OrElse Not File.Exists(sAccount) Then
					sBody = "no account"
					Return "no account: " & sUser
				End If
				If File.ReadAllText(sAccount) <> Field(f, "password") Then
					sBody = "invalid password"
					Return "invalid password for " & sUser
				End If
				Try
					RootXml(Field(f, "profile"))
					RootXml(Field(f, "commands"))
					RootXml(Field(f, "grammar"))
				Catch ex As XmlException
					sBody = "invalid profile"
					Return "not stored, profile, commands or grammar is not XML: " & ex.Message
				End Try
				f.Remove("password")
				Directory.CreateDirectory(sShared)
				Dim iId As Integer = Directory.GetFiles(sShared, "*.txt").Length + 1
				File.WriteAllText(Path.Combine(sShared, iId & ".txt"), String.Join("&", f.Select(Function(kv) WebUtility.UrlEncode(kv.Key) & "=" & WebUtility.UrlEncode(kv.Value))))
				sBody = "success"
				Return "stored profile " & iId & " '" & Field(f, "title") & "' of " & sUser

			Case "/2.0_profiles/list_profiles.php"
				resp.ContentType = "text/html; charset=utf-8"
				Dim sb As New StringBuilder("<ul>")
				Dim iCount As Integer = 0
				If Directory.Exists(sShared) Then
					For Each sFile As String In Directory.GetFiles(sShared, "*.txt").OrderBy(Function(s) CInt(Path.GetFileNameWithoutExtension(s)))
						Dim p As Dictionary(Of String, String) = ParseForm(File.ReadAllText(sFile))
						sb.Append("<li><a href=""download.html?profile=" & Path.GetFileNameWithoutExtension(sFile) & """>" & WebUtility.HtmlEncode(Field(p, "title")) & "</a> (" & _
							WebUtility.HtmlEncode(Field(p, "genretitle")) & "): " & WebUtility.HtmlEncode(Field(p, "summary")) & "</li>")
						iCount += 1
					Next
				End If
				sb.Append("</ul>")
				sBody = Page("Shared profiles", sb.ToString())
				Return "listed " & iCount & " profiles"

			Case "/2.0_profiles/download.html"
				resp.ContentType = "text/html; charset=utf-8"
				sBody = Page("Download", "<p>Downloading profile " & WebUtility.HtmlEncode(req.QueryString("profile")) & ".</p>")
				Return "download page for profile " & req.QueryString("profile")

			Case "/2.0_profiles/download_profile.php"
				Dim sId As String = Field(f, "profile")
				Dim sFile As String = Path.Combine(sShared, SafeName(sId) & ".txt")
				If sId = "" OrElse Not File.Exists(sFile) Then
					sBody = "no such profile"
					Return "no profile '" & sId & "'"
				End If
				Dim p As Dictionary(Of String, String) = ParseForm(File.ReadAllText(sFile))
				resp.ContentType = "text/xml; charset=utf-8"
				sBody = "<?xml version=""1.0"" encoding=""utf-8""?><download><profile-package>" & RootXml(Field(p, "profile")) & _
					RootXml(Field(p, "commands")) & RootXml(Field(p, "grammar")) & "</profile-package></download>"
				Return "sent profile " & sId

			Case "/2.0_activations/activation.php"
				' Always refuses: the program's own refusal messages then run.
				resp.ContentType = "text/xml; charset=utf-8"
				If Field(f, "action") = "deactivation" Then
					sBody = "<?xml version=""1.0""?><activation type=""deactivation"" result=""failure"" number=""210"" />"
					Return "deactivation refused (210, not listed as activated)"
				End If
				sBody = "<?xml version=""1.0""?><activation type=""activation"" result=""failure"" number=""120"" />"
				Return "activation refused (120, order id not found) for " & Field(f, "email")

			Case "/2.0_errorreports/error.php"
				Dim sDir As String = Path.Combine(sData, "errorreports")
				Directory.CreateDirectory(sDir)
				Dim sFile As String = Path.Combine(sDir, DateTime.Now.ToString("yyyyMMdd-HHmmss-fff") & ".txt")
				Dim sb As New StringBuilder()
				For Each kv As KeyValuePair(Of String, String) In f
					sb.Append(kv.Key & ":" & vbLf & kv.Value & vbLf & vbLf)
				Next
				File.WriteAllText(sFile, sb.ToString())
				sBody = "received"
				Return "stored report " & Path.GetFileName(sFile)

			Case "/upd/admin/downloadupdate.aspx"
				' An empty reply is what the updater reads as "nothing to do".
				Dim sFile As String = Path.Combine(sData, "update.xml")
				resp.ContentType = "text/xml; charset=utf-8"
				If File.Exists(sFile) Then
					sBody = File.ReadAllText(sFile)
					Return "sent update.xml"
				End If
				Return "no update.xml, empty reply"

			Case "/v1/posts/recent"
				Dim sUser As String = ""
				Dim sPass As String = ""
				Dim sAuth As String = req.Headers("Authorization")
				If sAuth IsNot Nothing AndAlso sAuth.StartsWith("Basic ") Then
					Dim s As String = Encoding.UTF8.GetString(Convert.FromBase64String(sAuth.Substring(6)))
					If s.IndexOf(":"c) >= 0 Then
						sUser = s.Substring(0, s.IndexOf(":"c))
						sPass = s.Substring(s.IndexOf(":"c) + 1)
					End If
				End If
				Dim sAccount As String = Path.Combine(sData, "delicious", SafeName(sUser))
				If sUser = "" OrElse Not File.Exists(sAccount & ".password") OrElse Not File.Exists(sAccount & ".xml") OrElse File.ReadAllText(sAccount & ".password").Trim() <> sPass Then
					resp.StatusCode = 401
					resp.AddHeader("WWW-Authenticate", "Basic realm=""del.icio.us API""")
					sBody = "401 Authorization Required"
					Return "refused (401) for '" & sUser & "'"
				End If
				resp.ContentType = "text/xml; charset=utf-8"
				sBody = File.ReadAllText(sAccount & ".xml")
				Return "sent posts of " & sUser
		End Select

		resp.StatusCode = 404
		sBody = "not found"
		Return "not found (404)"
	End Function

	''' <summary>Form fields of an application/x-www-form-urlencoded body.</summary>
	Private Function ParseForm(ByVal sBody As String) As Dictionary(Of String, String)
		Dim f As New Dictionary(Of String, String)
		For Each sPair As String In sBody.Split("&"c)
			Dim i As Integer = sPair.IndexOf("="c)
			If i > 0 Then f(WebUtility.UrlDecode(sPair.Substring(0, i))) = WebUtility.UrlDecode(sPair.Substring(i + 1))
		Next
		Return f
	End Function

	Private Function Field(ByVal f As Dictionary(Of String, String), ByVal sName As String) As String
		If f.ContainsKey(sName) Then Return f(sName)
		Return ""
	End Function

	''' <summary>The root element of an XML text, without its declaration. Throws if it is not XML.</summary>
	Private Function RootXml(ByVal sXml As String) As String
		Dim oDoc As New XmlDocument()
		oDoc.XmlResolver = Nothing
		oDoc.LoadXml(sXml)
		Return oDoc.DocumentElement.OuterXml
	End Function

	Private Function AccountFile(ByVal sUser As String) As String
		Dim sDir As String = Path.Combine(sData, "profiles", "accounts")
		Directory.CreateDirectory(sDir)
		Return Path.Combine(sDir, SafeName(sUser) & ".txt")
	End Function

	''' <summary>A name usable as a file name inside the data folder: letters, digits and @ . - _ only.</summary>
	Private Function SafeName(ByVal sName As String) As String
		Dim sb As New StringBuilder()
		For Each c As Char In sName
			If Char.IsLetterOrDigit(c) Or c = "@"c Or c = "."c Or c = "-"c Or c = "_"c Then sb.Append(c) Else sb.Append("_"c)
		Next
		Return sb.ToString()
	End Function

	Private Function Page(ByVal sTitle As String, ByVal sContent As String) As String
		Return "<html><head><title>" & sTitle & "</title></head><body><h1>" & sTitle & "</h1>" & sContent & "</body></html>"
	End Function
End Module
