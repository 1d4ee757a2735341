' Stand-in for SpeechLib, the SAPI 5 speech recognition COM library. There is no speech engine:
' a phrase is "spoken" by typing it as one line on standard input (or by calling
' SpInProcRecoContext.Hear). A line that matches a phrase of an active rule of a loaded SAPI XML
' grammar is recognized; while dictation is active any other line is taken as said, its spoken
' punctuation words as their marks; anything else is a false recognition, and the third in a row
' asks for training. Voice profiles persist in ApplicationData/SpeechLibStandIn/profiles.txt.
Imports System.IO
Imports System.Threading
Imports System.Xml

Namespace SpeechLib

	Public Enum SpeechRuleState
		SGDSInactive = 0
		SGDSActive = 1
		SGDSActiveWithAutoPause = 3
		SGDSActiveUserDelimited = 4
	End Enum

	Public Enum SpeechLoadOption
		SLOStatic = 0
		SLODynamic = 1
	End Enum

	<Flags()> Public Enum SpeechRecoEvents
		SREStreamEnd = 1
		SRESoundStart = 2
		SRESoundEnd = 4
		SREPhraseStart = 8
		SRERecognition = 16
		SREHypothesis = 32
		SREBookmark = 64
		SREPropertyNumChange = 128
		SREPropertyStringChange = 256
		SREFalseRecognition = 512
		SREInterference = 1024
		SRERequestUI = 2048
		SREStateChange = 4096
		SREAdaptation = 8192
		SREStreamStart = 16384
		SRERecoOtherContext = 32768
		SREAudioLevel = 65536
		SREPrivate = 262144
		SREAllEvents = 393215
	End Enum

	Public Enum SpeechRecognitionType
		SRTStandard = 0
		SRTAutopause = 1
		SRTEmulated = 2
	End Enum

	Public Enum SpeechInterference
		SINone = 0
		SINoise = 1
		SINoSignal = 2
		SITooLoud = 3
		SITooQuiet = 4
		SITooFast = 5
		SITooSlow = 6
	End Enum

	' ---------------------------------------------------------------- tokens

	Public Class SpObjectToken
		Friend sId As String = ""
		Friend sCategory As String = ""
		Friend Description As String = ""
		Friend ReadOnly Attributes As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

		Public ReadOnly Property Id() As String
			Get
				Return sId
			End Get
		End Property

		Public ReadOnly Property Category() As SpObjectTokenCategory
			Get
				Dim c As New SpObjectTokenCategory
				c.SetId(sCategory)
				Return c
			End Get
		End Property

		Public ReadOnly Property DataKey() As SpeechDataKey
			Get
				Return New SpeechDataKey(Me)
			End Get
		End Property

		Public Function GetDescription(Optional ByVal Locale As Integer = 0) As String
			Return Description
		End Function

		' Binds this token to an existing one; with CreateIfNotExist a new recognition profile is
		' added to the store when the id is unknown.
		Public Sub SetId(ByVal Id As String, Optional ByVal CategoryID As String = "", Optional ByVal CreateIfNotExist As Boolean = False)
			Dim known As SpObjectToken = TokenStore.FindToken(Id)
			If known IsNot Nothing Then
				sId = known.sId
				sCategory = known.sCategory
				Description = known.Description
			ElseIf CreateIfNotExist AndAlso TokenStore.Kind(CategoryID) = "recoprofiles" Then
				sId = Id
				sCategory = CategoryID
				TokenStore.Profiles().Add(Me)
				TokenStore.SaveProfiles()
			Else
				Throw New ArgumentException("SpeechLib: no token " & Id)
			End If
		End Sub
	End Class

	Public Class SpeechDataKey
		Private ReadOnly token As SpObjectToken

		Friend Sub New(ByVal owner As SpObjectToken)
			token = owner
		End Sub

		' The unnamed value is the token's description.
		Public Sub SetStringValue(ByVal ValueName As String, ByVal Value As String)
			If ValueName <> "" Then
				token.Attributes(ValueName) = Value
				Exit Sub
			End If
			token.Description = Value
			Dim stored As SpObjectToken = TokenStore.FindToken(token.sId)
			If stored IsNot Nothing Then stored.Description = Value
			TokenStore.SaveProfiles()
		End Sub
	End Class

	Public Class SpObjectTokenCategory
		Private sId As String = ""

		Public ReadOnly Property Id() As String
			Get
				Return sId
			End Get
		End Property

		Public Sub SetId(ByVal Id As String, Optional ByVal CreateIfNotExist As Boolean = False)
			sId = Id
		End Sub

		Public Function EnumerateTokens(Optional ByVal RequiredAttributes As String = "", Optional ByVal OptionalAttributes As String = "") As ISpeechObjectTokens
			Return TokenStore.Filter(TokenStore.TokensOf(sId), RequiredAttributes)
		End Function

		Public Property [Default]() As String
			Get
				If TokenStore.Kind(sId) = "recoprofiles" Then Return TokenStore.DefaultProfile().sId
				Return TokenStore.TokensOf(sId)(0).sId
			End Get
			Set(ByVal value As String)
				If TokenStore.Kind(sId) = "recoprofiles" Then TokenStore.SetDefaultProfile(value)
			End Set
		End Property
	End Class

	Public Interface ISpeechObjectTokens
		Inherits IEnumerable
		ReadOnly Property Count() As Integer
		Function Item(ByVal Index As Integer) As SpObjectToken
	End Interface

	Friend Class SpeechObjectTokens
		Implements ISpeechObjectTokens
		Private ReadOnly list As List(Of SpObjectToken)

		Friend Sub New(ByVal tokens As List(Of SpObjectToken))
			list = tokens
		End Sub
		Public ReadOnly Property Count() As Integer Implements ISpeechObjectTokens.Count
			Get
				Return list.Count
			End Get
		End Property
		Public Function Item(ByVal Index As Integer) As SpObjectToken Implements ISpeechObjectTokens.Item
			Return list(Index)
		End Function
		Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
			Return list.GetEnumerator()
		End Function
	End Class

	' The one recognizer, the one audio input and the persisted recognition profiles.
	Friend Module TokenStore
		Private Const Speech As String = "\SOFTWARE\Microsoft\Speech\"
		Friend ReadOnly RecognizerToken As SpObjectToken = MakeToken("HKEY_LOCAL_MACHINE" & Speech & "Recognizers", "StandIn", "SpeechLib stand-in recognizer (typed phrases)", "Language=409;Version=6.1")
		Friend ReadOnly AudioToken As SpObjectToken = MakeToken("HKEY_LOCAL_MACHINE" & Speech & "AudioInput", "StandardInput", "SpeechLib stand-in audio input (standard input)", "")
		Private ReadOnly ProfileCategory As String = "HKEY_CURRENT_USER" & Speech & "RecoProfiles"
		Private ReadOnly StoreFile As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "SpeechLibStandIn", "profiles.txt")
		Private profileList As List(Of SpObjectToken)
		Private defaultId As String = ""

		Private Function MakeToken(ByVal category As String, ByVal name As String, ByVal description As String, ByVal attributes As String) As SpObjectToken
			Dim t As New SpObjectToken With {.sId = category & "\Tokens\" & name, .sCategory = category, .Description = description}
			For Each pair As KeyValuePair(Of String, String) In ParseAttributes(attributes)
				t.Attributes(pair.Key) = pair.Value
			Next
			Return t
		End Function

		Private Function ParseAttributes(ByVal text As String) As List(Of KeyValuePair(Of String, String))
			Dim pairs As New List(Of KeyValuePair(Of String, String))
			For Each part As String In text.Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
				Dim kv() As String = part.Split(New Char() {"="c}, 2)
				pairs.Add(New KeyValuePair(Of String, String)(kv(0).Trim(), If(kv.Length > 1, kv(1).Trim(), "")))
			Next
			Return pairs
		End Function

		' The last part of a category id, lower case: "recognizers", "audioinput", "recoprofiles".
		Friend Function Kind(ByVal categoryId As String) As String
			Return categoryId.TrimEnd("\"c).Split("\"c).Last().ToLowerInvariant()
		End Function

		Friend Function TokensOf(ByVal categoryId As String) As List(Of SpObjectToken)
			Select Case Kind(categoryId)
				Case "recognizers" : Return New List(Of SpObjectToken) From {RecognizerToken}
				Case "audioinput" : Return New List(Of SpObjectToken) From {AudioToken}
				Case "recoprofiles" : Return New List(Of SpObjectToken)(Profiles())
			End Select
			Return New List(Of SpObjectToken)
		End Function

		Friend Function Filter(ByVal tokens As List(Of SpObjectToken), ByVal required As String) As ISpeechObjectTokens
			Dim wanted As List(Of KeyValuePair(Of String, String)) = ParseAttributes(If(required, ""))
			Return New SpeechObjectTokens(tokens.FindAll(Function(t) wanted.TrueForAll(Function(w) t.Attributes.ContainsKey(w.Key) AndAlso String.Equals(t.Attributes(w.Key), w.Value, StringComparison.OrdinalIgnoreCase))))
		End Function

		Friend Function FindToken(ByVal id As String) As SpObjectToken
			For Each t As SpObjectToken In TokensOf("recognizers").Concat(TokensOf("audioinput")).Concat(Profiles())
				If String.Equals(t.sId, id, StringComparison.OrdinalIgnoreCase) Then Return t
			Next
			Return Nothing
		End Function

		' Loaded once from the store file: first line the default profile id, then one
		' "id<TAB>description" line a profile. Like SAPI, a first start creates one profile.
		Friend Function Profiles() As List(Of SpObjectToken)
			If profileList IsNot Nothing Then Return profileList
			profileList = New List(Of SpObjectToken)
			If File.Exists(StoreFile) Then
				Dim lines() As String = File.ReadAllLines(StoreFile)
				If lines.Length > 0 Then defaultId = lines(0)
				For Each line As String In lines.Skip(1)
					Dim parts() As String = line.Split(New Char() {ControlChars.Tab}, 2)
					If parts.Length = 2 Then profileList.Add(New SpObjectToken With {.sId = parts(0), .sCategory = ProfileCategory, .Description = parts(1)})
				Next
			Else
				Dim t As SpObjectToken = MakeToken(ProfileCategory, "{" & Guid.NewGuid().ToString() & "}", "Default Speech Profile", "")
				profileList.Add(t)
				defaultId = t.sId
				SaveProfiles()
			End If
			Return profileList
		End Function

		Friend Sub SaveProfiles()
			Directory.CreateDirectory(Path.GetDirectoryName(StoreFile))
			File.WriteAllLines(StoreFile, {defaultId}.Concat(Profiles().Select(Function(t) t.sId & ControlChars.Tab & t.Description)).ToArray())
		End Sub

		Friend Function DefaultProfile() As SpObjectToken
			Dim found As SpObjectToken = Profiles().Find(Function(t) String.Equals(t.sId, defaultId, StringComparison.OrdinalIgnoreCase))
			If found Is Nothing AndAlso profileList.Count > 0 Then found = profileList(0)
			Return found
		End Function

		Friend Sub SetDefaultProfile(ByVal id As String)
			Profiles()
			defaultId = id
			SaveProfiles()
		End Sub
	End Module

	' ---------------------------------------------------------------- recognizer

	Public Interface ISpeechRecognizer
		Property Recognizer() As SpObjectToken
		Property Profile() As SpObjectToken
		Property AudioInput() As SpObjectToken
		Function GetRecognizers(Optional ByVal RequiredAttributes As String = "", Optional ByVal OptionalAttributes As String = "") As ISpeechObjectTokens
		Function GetProfiles(Optional ByVal RequiredAttributes As String = "", Optional ByVal OptionalAttributes As String = "") As ISpeechObjectTokens
		Function GetAudioInputs(Optional ByVal RequiredAttributes As String = "", Optional ByVal OptionalAttributes As String = "") As ISpeechObjectTokens
		Function CreateRecoContext() As SpInProcRecoContext
		Sub DisplayUI(ByVal hWndParent As Integer, ByVal Title As String, ByVal TypeOfUI As String, Optional ByVal ExtraData As Object = Nothing)
		Function GetPropertyNumber(ByVal Name As String, ByRef Value As Integer) As Boolean
		Function SetPropertyNumber(ByVal Name As String, ByVal Value As Integer) As Boolean
	End Interface

	Public Class SpInprocRecognizer
		Implements ISpeechRecognizer
		Private recoToken As SpObjectToken = TokenStore.RecognizerToken
		Private profileToken As SpObjectToken = TokenStore.DefaultProfile()
		Private audioToken As SpObjectToken = TokenStore.AudioToken
		Private ReadOnly numbers As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)

		Public Property Recognizer() As SpObjectToken Implements ISpeechRecognizer.Recognizer
			Get
				Return recoToken
			End Get
			Set(ByVal value As SpObjectToken)
				recoToken = value
			End Set
		End Property

		Public Property Profile() As SpObjectToken Implements ISpeechRecognizer.Profile
			Get
				Return profileToken
			End Get
			Set(ByVal value As SpObjectToken)
				profileToken = value
			End Set
		End Property

		Public Property AudioInput() As SpObjectToken Implements ISpeechRecognizer.AudioInput
			Get
				Return audioToken
			End Get
			Set(ByVal value As SpObjectToken)
				audioToken = value
			End Set
		End Property

		Public Function GetRecognizers(Optional ByVal RequiredAttributes As String = "", Optional ByVal OptionalAttributes As String = "") As ISpeechObjectTokens Implements ISpeechRecognizer.GetRecognizers
			Return TokenStore.Filter(TokenStore.TokensOf("recognizers"), RequiredAttributes)
		End Function

		Public Function GetProfiles(Optional ByVal RequiredAttributes As String = "", Optional ByVal OptionalAttributes As String = "") As ISpeechObjectTokens Implements ISpeechRecognizer.GetProfiles
			Return TokenStore.Filter(TokenStore.TokensOf("recoprofiles"), RequiredAttributes)
		End Function

		Public Function GetAudioInputs(Optional ByVal RequiredAttributes As String = "", Optional ByVal OptionalAttributes As String = "") As ISpeechObjectTokens Implements ISpeechRecognizer.GetAudioInputs
			Return TokenStore.Filter(TokenStore.TokensOf("audioinput"), RequiredAttributes)
		End Function

		Public Function CreateRecoContext() As SpInProcRecoContext Implements ISpeechRecognizer.CreateRecoContext
			Return New SpInProcRecoContext(Me)
		End Function

		' There is no user interface to show: the request is written to standard error.
		Public Sub DisplayUI(ByVal hWndParent As Integer, ByVal Title As String, ByVal TypeOfUI As String, Optional ByVal ExtraData As Object = Nothing) Implements ISpeechRecognizer.DisplayUI
			Dim extra As String = ""
			If TypeOf ExtraData Is String AndAlso CStr(ExtraData) <> "" Then extra = " (with " & CStr(ExtraData).Length & " characters of text)"
			Console.Error.WriteLine("SpeechLib: DisplayUI " & TypeOfUI & " '" & Title & "'" & extra & " for profile '" & If(profileToken Is Nothing, "", profileToken.Description) & "'")
		End Sub

		Public Function GetPropertyNumber(ByVal Name As String, ByRef Value As Integer) As Boolean Implements ISpeechRecognizer.GetPropertyNumber
			If Not numbers.ContainsKey(Name) Then Return False
			Value = numbers(Name)
			Return True
		End Function

		Public Function SetPropertyNumber(ByVal Name As String, ByVal Value As Integer) As Boolean Implements ISpeechRecognizer.SetPropertyNumber
			numbers(Name) = Value
			Return True
		End Function
	End Class

	Public Class SpInprocRecognizerClass
		Inherits SpInprocRecognizer
	End Class

	' ---------------------------------------------------------------- recognition context

	Public Class SpInProcRecoContext
		Public Event Recognition(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal RecognitionType As SpeechRecognitionType, ByVal Result As ISpeechRecoResult)
		Public Event FalseRecognition(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal Result As ISpeechRecoResult)
		Public Event Hypothesis(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal Result As ISpeechRecoResult)
		Public Event Interference(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal Interference As SpeechInterference)
		Public Event SoundStart(ByVal StreamNumber As Integer, ByVal StreamPosition As Object)
		Public Event RequestUI(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal UIType As String)

		' Typed lines go to the newest context, on the thread that created the first one.
		Private Shared latest As SpInProcRecoContext
		Private Shared ui As SynchronizationContext
		Private Shared reader As Thread

		Private ReadOnly owner As ISpeechRecognizer
		Private ReadOnly grammars As New List(Of SpeechRecoGrammar)
		Private interests As SpeechRecoEvents = SpeechRecoEvents.SREAllEvents And Not SpeechRecoEvents.SREAudioLevel
		' Phrases in a row that no active rule matched; at three the engine asks for training.
		Private misses As Integer

		' SAPI's dictation writes these spoken words as their marks, against the word before.
		Private Shared ReadOnly Marks As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {{"period", "."}, {"comma", ","}, {"colon", ":"}, {"semicolon", ";"}}

		Public Sub New()
			Me.New(New SpInprocRecognizer)
		End Sub

		Friend Sub New(ByVal recognizer As ISpeechRecognizer)
			owner = recognizer
			latest = Me
			If reader Is Nothing Then
				ui = If(SynchronizationContext.Current, New System.Windows.Forms.WindowsFormsSynchronizationContext())
				reader = New Thread(AddressOf ReadInput)
				reader.IsBackground = True
				reader.Start()
			End If
		End Sub

		Public ReadOnly Property Recognizer() As ISpeechRecognizer
			Get
				Return owner
			End Get
		End Property

		Public Property EventInterests() As SpeechRecoEvents
			Get
				Return interests
			End Get
			Set(ByVal value As SpeechRecoEvents)
				interests = value
			End Set
		End Property

		Public Function CreateGrammar(Optional ByVal GrammarId As Object = 0) As ISpeechRecoGrammar
			Dim g As New SpeechRecoGrammar
			grammars.Add(g)
			Return g
		End Function

		Private Shared Sub ReadInput()
			Dim line As String = Console.In.ReadLine()
			Do While line IsNot Nothing
				ui.Post(AddressOf HearLatest, line)
				line = Console.In.ReadLine()
			Loop
		End Sub

		Private Shared Sub HearLatest(ByVal line As Object)
			If latest IsNot Nothing Then latest.Hear(CStr(line))
		End Sub

		' Hears text as if it had been spoken, raising the events on the calling thread.
		Public Sub Hear(ByVal text As String)
			Dim said As String = SpeechRecoGrammar.Normalize(text)
			If said = "" Then Exit Sub
			If (interests And SpeechRecoEvents.SRESoundStart) <> 0 Then RaiseEvent SoundStart(1, 0)
			Dim phrase As String = Nothing
			For Each g As SpeechRecoGrammar In grammars
				phrase = g.Match(said)
				If phrase IsNot Nothing Then Exit For
			Next
			If phrase Is Nothing AndAlso grammars.Exists(Function(g) g.DictationActive) Then phrase = Dictated(said)
			If phrase IsNot Nothing Then
				misses = 0
				Console.Error.WriteLine("SpeechLib: heard '" & phrase & "'")
				If (interests And SpeechRecoEvents.SRERecognition) <> 0 Then RaiseEvent Recognition(1, 0, SpeechRecognitionType.SRTStandard, New SpeechRecoResult(phrase))
			Else
				Console.Error.WriteLine("SpeechLib: not recognized '" & said & "'")
				If (interests And SpeechRecoEvents.SREFalseRecognition) <> 0 Then RaiseEvent FalseRecognition(1, 0, New SpeechRecoResult(said))
				misses += 1
				If misses = 3 Then
					misses = 0
					Console.Error.WriteLine("SpeechLib: three phrases not recognized, asking for UserTraining")
					If (interests And SpeechRecoEvents.SRERequestUI) <> 0 Then RaiseEvent RequestUI(1, 0, "UserTraining")
				End If
			End If
		End Sub

		Private Shared Function Dictated(ByVal said As String) As String
			Dim text As String = ""
			For Each word As String In said.Split(" "c)
				If Marks.ContainsKey(word) Then
					text &= Marks(word)
				Else
					text &= If(text = "", "", " ") & word
				End If
			Next
			Return text
		End Function
	End Class

	Public Interface ISpeechRecoResult
		ReadOnly Property PhraseInfo() As ISpeechPhraseInfo
	End Interface

	Public Interface ISpeechPhraseInfo
		Function GetText(Optional ByVal StartElement As Integer = 0, Optional ByVal Elements As Integer = -1, Optional ByVal UseReplacements As Boolean = True) As String
	End Interface

	' A result and its phrase; the elements are the words.
	Friend Class SpeechRecoResult
		Implements ISpeechRecoResult, ISpeechPhraseInfo
		Private ReadOnly words() As String

		Friend Sub New(ByVal text As String)
			words = text.Split(" "c)
		End Sub

		Public ReadOnly Property PhraseInfo() As ISpeechPhraseInfo Implements ISpeechRecoResult.PhraseInfo
			Get
				Return Me
			End Get
		End Property

		Public Function GetText(Optional ByVal StartElement As Integer = 0, Optional ByVal Elements As Integer = -1, Optional ByVal UseReplacements As Boolean = True) As String Implements ISpeechPhraseInfo.GetText
			Return String.Join(" ", words.Skip(StartElement).Take(If(Elements < 0, words.Length, Elements)))
		End Function
	End Class

	' ---------------------------------------------------------------- grammar

	Public Interface ISpeechRecoGrammar
		ReadOnly Property Rules() As ISpeechGrammarRules
		Sub CmdLoadFromFile(ByVal FileName As String, Optional ByVal LoadOption As SpeechLoadOption = SpeechLoadOption.SLOStatic)
		Sub CmdSetRuleIdState(ByVal RuleId As Integer, ByVal State As SpeechRuleState)
		Sub DictationLoad(Optional ByVal TopicName As String = "", Optional ByVal LoadOption As SpeechLoadOption = SpeechLoadOption.SLOStatic)
		Sub DictationSetState(ByVal State As SpeechRuleState)
	End Interface

	Public Interface ISpeechGrammarRules
		Function FindRule(ByVal RuleNameOrId As Object) As ISpeechGrammarRule
	End Interface

	Public Interface ISpeechGrammarRule
		ReadOnly Property Name() As String
		ReadOnly Property Id() As Integer
	End Interface

	Friend Class GrammarRule
		Implements ISpeechGrammarRule
		Friend ReadOnly Element As XmlElement
		Friend ReadOnly RuleName As String
		Friend ReadOnly RuleId As Integer
		Friend ReadOnly TopLevel As Boolean
		Friend Active As Boolean
		Friend Phrases As List(Of String)

		Friend Sub New(ByVal el As XmlElement)
			Element = el
			RuleName = SpeechRecoGrammar.Attr(el, "NAME")
			RuleId = CInt(Val(SpeechRecoGrammar.Attr(el, "ID")))
			TopLevel = SpeechRecoGrammar.Attr(el, "TOPLEVEL") <> ""
			Active = SpeechRecoGrammar.Attr(el, "TOPLEVEL").ToUpperInvariant() = "ACTIVE"
		End Sub

		Public ReadOnly Property Name() As String Implements ISpeechGrammarRule.Name
			Get
				Return RuleName
			End Get
		End Property

		Public ReadOnly Property Id() As Integer Implements ISpeechGrammarRule.Id
			Get
				Return RuleId
			End Get
		End Property
	End Class

	Friend Class SpeechRecoGrammar
		Implements ISpeechRecoGrammar, ISpeechGrammarRules
		Private ruleList As New List(Of GrammarRule)
		Private dictationLoaded As Boolean
		Private dictationOn As Boolean

		Friend ReadOnly Property DictationActive() As Boolean
			Get
				Return dictationLoaded And dictationOn
			End Get
		End Property

		Public ReadOnly Property Rules() As ISpeechGrammarRules Implements ISpeechRecoGrammar.Rules
			Get
				Return Me
			End Get
		End Property

		Public Function FindRule(ByVal RuleNameOrId As Object) As ISpeechGrammarRule Implements ISpeechGrammarRules.FindRule
			If TypeOf RuleNameOrId Is String Then Return ruleList.Find(Function(r) String.Equals(r.RuleName, CStr(RuleNameOrId), StringComparison.OrdinalIgnoreCase))
			Return ruleList.Find(Function(r) r.RuleId = CInt(RuleNameOrId))
		End Function

		Public Sub CmdLoadFromFile(ByVal FileName As String, Optional ByVal LoadOption As SpeechLoadOption = SpeechLoadOption.SLOStatic) Implements ISpeechRecoGrammar.CmdLoadFromFile
			Dim doc As New XmlDocument
			doc.Load(FindFile(FileName))
			Dim loaded As New List(Of GrammarRule)
			For Each el As XmlElement In doc.GetElementsByTagName("*")
				If el.LocalName.ToUpperInvariant() = "RULE" Then loaded.Add(New GrammarRule(el))
			Next
			ruleList = loaded
			For Each r As GrammarRule In ruleList
				PhrasesOf(r)
			Next
		End Sub

		' Rule id 0 means every top-level rule.
		Public Sub CmdSetRuleIdState(ByVal RuleId As Integer, ByVal State As SpeechRuleState) Implements ISpeechRecoGrammar.CmdSetRuleIdState
			For Each r As GrammarRule In ruleList
				If r.TopLevel AndAlso (RuleId = 0 OrElse r.RuleId = RuleId) Then r.Active = (State <> SpeechRuleState.SGDSInactive)
			Next
		End Sub

		Public Sub DictationLoad(Optional ByVal TopicName As String = "", Optional ByVal LoadOption As SpeechLoadOption = SpeechLoadOption.SLOStatic) Implements ISpeechRecoGrammar.DictationLoad
			dictationLoaded = True
		End Sub

		Public Sub DictationSetState(ByVal State As SpeechRuleState) Implements ISpeechRecoGrammar.DictationSetState
			dictationOn = (State <> SpeechRuleState.SGDSInactive)
		End Sub

		' The grammar's phrase equal to the said text (case and spacing ignored) among the active
		' top-level rules, or Nothing.
		Friend Function Match(ByVal said As String) As String
			For Each r As GrammarRule In ruleList
				If r.TopLevel AndAlso r.Active Then
					Dim p As String = r.Phrases.Find(Function(x) String.Equals(x, said, StringComparison.OrdinalIgnoreCase))
					If p IsNot Nothing Then Return p
				End If
			Next
			Return Nothing
		End Function

		Private Function PhrasesOf(ByVal r As GrammarRule) As List(Of String)
			If r.Phrases Is Nothing Then r.Phrases = Sequence(r.Element)
			Return r.Phrases
		End Function

		' The word sequences the children of node allow, one after the other.
		Private Function Sequence(ByVal node As XmlNode) As List(Of String)
			Dim result As New List(Of String) From {""}
			For Each child As XmlNode In node.ChildNodes
				Dim part As List(Of String)
				If child.NodeType = XmlNodeType.Text OrElse child.NodeType = XmlNodeType.CDATA Then
					part = New List(Of String) From {Normalize(child.Value)}
				ElseIf child.NodeType = XmlNodeType.Element Then
					part = Alternatives(CType(child, XmlElement))
				Else
					Continue For
				End If
				result = (From a In result From b In part Select Normalize(a & " " & b)).Distinct().ToList()
			Next
			Return result
		End Function

		' The word sequences one element allows: L any one of its children, O its content or
		' nothing, RULEREF the referenced rule's phrases, anything else (P) its content.
		Private Function Alternatives(ByVal el As XmlElement) As List(Of String)
			Select Case el.LocalName.ToUpperInvariant()
				Case "L"
					Dim all As New List(Of String)
					For Each child As XmlNode In el.ChildNodes
						If child.NodeType = XmlNodeType.Element Then all.AddRange(Alternatives(CType(child, XmlElement)))
					Next
					Return all
				Case "O"
					Return Sequence(el).Union({""}).ToList()
				Case "RULEREF"
					Dim target As GrammarRule = Nothing
					If Attr(el, "NAME") <> "" Then target = CType(FindRule(Attr(el, "NAME")), GrammarRule)
					If target Is Nothing AndAlso Attr(el, "REFID") <> "" Then target = CType(FindRule(CInt(Val(Attr(el, "REFID")))), GrammarRule)
					If target Is Nothing Then Return New List(Of String)
					Return PhrasesOf(target)
			End Select
			Return Sequence(el)
		End Function

		Friend Shared Function Attr(ByVal el As XmlElement, ByVal name As String) As String
			For Each a As XmlAttribute In el.Attributes
				If String.Equals(a.Name, name, StringComparison.OrdinalIgnoreCase) Then Return a.Value
			Next
			Return ""
		End Function

		Friend Shared Function Normalize(ByVal text As String) As String
			Return String.Join(" ", If(text, "").Split(New Char() {" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries))
		End Function

		' Backslashes become slashes, and each part of the path is matched without regard to case.
		Private Shared Function FindFile(ByVal name As String) As String
			Dim p As String = name.Replace("\"c, "/"c)
			If File.Exists(p) Then Return p
			Dim dir As String = If(p.StartsWith("/"), "/", ".")
			For Each part As String In p.Split(New Char() {"/"c}, StringSplitOptions.RemoveEmptyEntries)
				Dim found As String = Nothing
				If Directory.Exists(dir) Then found = Directory.GetFileSystemEntries(dir).FirstOrDefault(Function(e) String.Equals(Path.GetFileName(e), part, StringComparison.OrdinalIgnoreCase))
				dir = If(found, Path.Combine(dir, part))
			Next
			Return dir
		End Function
	End Class

End Namespace
