''' <summary>
''' Module-level fields shared by all code in the project, pairing one current-object variable with
''' a list of that type for each kind of profile, command and action.
''' </summary>
Module modPublicClassDeclarations

    '============================================================================
    Public oSpeechProfile As cSpeechProfile
    ''' <summary>
    ''' Each list is created when the module initializes, so it starts empty rather than Nothing,
    ''' while the paired single variable stays Nothing until assigned.
    ''' </summary>
    Public lSpeechProfiles As New List(Of cSpeechProfile)


    '============================================================================
    Public oGameProfile As cGameProfile
    Public lGameProfiles As New List(Of cGameProfile)


    '============================================================================
    Public oGameCommand As cGameCommand
    Public lGameCommands As New List(Of cGameCommand)


    '============================================================================
    Public oDictationCommand As cDictationCommand
    Public lDictationCommands As New List(Of cDictationCommand)


    '============================================================================
    Public oBasicCommand As cBasicCommand
    Public lBasicCommands As New List(Of cBasicCommand)

    '============================================================================
    Public oGameAction As cGameAction
    ''' <summary>
    ''' Same pattern applies here: check oGameAction for Nothing before use.
    ''' </summary>
    Public lGameActions As New List(Of cGameAction)

End Module
