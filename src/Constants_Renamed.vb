' Collects the application's shared constants: web service endpoints, help links, updater
' settings, ad and splash asset file names, speech recognizer names, grammar file names, and usage
' limits. It also holds a few public mutable strings describing the current user profile. The
' module holds no logic; other code reads these values directly. The grammar and profile file
' names begin with a backslash, so they suit being appended straight onto a folder path that has
' no trailing separator.
Option Strict Off
Option Explicit On

Module Constants_Renamed
	' Module Constants
    Public Const CONSTAPPWINDOWNAME As String = "daltavo Speech Recognition Software- (c) 2006-11 Example Software, Inc. All Rights Reserved. Patent Pending." 'This is the application title
	
    ' REST Services for updating profiles in the cloud
    Public Const PROFILE_SHARE As String = "https://www.vendor.example/2.0_profiles/share.php"
    ''' <summary>
    ''' Profile endpoints are absolute HTTPS addresses, used for registering, listing, sharing and
    ''' downloading profiles.
    ''' </summary>
    Public Const PROFILE_REGISTER As String = "https://www.vendor.example/2.0_profiles/register.php"
    Public Const PROFILE_LIST As String = "https://www.vendor.example/2.0_profiles/list_profiles.php"
    Public Const PROFILE_DOWNLOAD As String = "https://www.vendor.example/2.0_profiles/download.html"
    Public Const PROFILE_DOWNLOAD_PROFILE As String = "https://www.vendor.example/2.0_profiles/download_profile.php"
	
	'daltavo REST Services
	'testing
    Public Const BETA_EXPIRATION As String = "http://profiles.vendor1.example/beta.php"
    Public Const ACTIVATION As String = "https://www.vendor.example/2.0_activations/activation.php"
    Public Const DALTAVO_ERROR_REPORTING As String = "https://www.vendor.example/2.0_errorreports/error.php"
    ''' <summary>
    ''' These two update paths are relative, unlike the absolute addresses around them, so they only
    ''' form a usable address once joined to a base address.
    ''' </summary>
    Public Const XML_UPDATE As String = "admin/downloadupdate.aspx"
    Public Const NON_XML_UPDATE As String = "admin/downloadupdate_other.aspx"
	
	'Produchelper
    Public Const constPremiumEdition As String = "Premium Edition"
    Public Const constStandardEdition As String = "Standard Edition"
    Public Const constThisSoftware As Integer = 2
	
	'Helper Constants
	Public Const DALTAVO_SUPPORT As String = "http://vendor.example/support.html"
	Public Const DALTAVO_PURCHASE As String = "http://www.vendor.example"
	Public Const DALTAVO_ACTIVATE As String = "http://www.vendor.example/activation/"
	Public Const DALTAVO_HOME As String = "http://www.vendor.example/"
	Public Const DALTAVO_TUTORIAL As String = "http://www.vendor.example/demo_tutorial.php?view=tutorial1"
	Public Const DALTAVO_PRODUCTS As String = "http://www.vendor.example"
	
	'Updater Constants
    Public Const sSource As String = "http://www.vendor.example/upd/"
    ''' <summary>
    ''' The updater version, edition and language are kept as strings, not numbers, so they can be
    ''' sent as text without conversion.
    ''' </summary>
    Public Const constUpdaterLanguageEdition As String = "en_US"
    Public Const constUpdaterEdition As String = "1" 'Standard
    Public Const constUpdaterVersion As String = "2.0.0" 'Version 2.0
	
	'Additional Product Constants
    Public Const constAd1 As String = "ad1.swf"
    Public Const constAd2 As String = "ad2.swf"
    Public Const constAd3 As String = "ad3.swf"
    Public Const constAd4 As String = "ad4.swf"
	
    Public Const constCoupon1 As String = "coupon1.gif"
    Public Const constCoupon2 As String = "coupon2.gif"
    Public Const constCoupon3 As String = "coupon3.gif"
    Public Const constCoupon4 As String = "coupon4.gif"
	
    Public Const constSwfAltAd1 As String = "flash_ad1_alternative.gif"
    Public Const constSwfAltAd2 As String = "flash_ad2_alternative.gif"
    Public Const constSwfAltAd3 As String = "flash_ad3_alternative.gif"
    Public Const constSwfAltAd4 As String = "flash_ad4_alternative.gif"
	
    Public Const constDLL As String = "corecomm.dll"
	
	'Samples and alternative screens
    Public Const constSplashSWF As String = "splash.swf"
    Public Const constLogoSWF As String = "logo.swf"
    Public Const constAltSplashSWF As String = "flash_alternative2.gif"
    Public Const constAltLogoSWF As String = "flash_alternative.gif"


    ''' <summary>
    ''' Recognizer names are kept character for character; the double space in the second name is
    ''' part of the value.
    ''' </summary>
    Public Const constEngineRecognizer As String = "Microsoft English Recognizer v5.1"
    Public Const constVistaEngineRecognizer As String = "Microsoft Speech Recognizer 8.0 for Windows (English  - US)"

	'Grammer Files
    Public Const constGrammerFileMuted As String = "\en_CLICK_mute.XML"
    Public Const constEdition As String = "Free"
    Public Const constCustCommandsFile As String = "\commands_customfree.xml"
    Public Const constGrammerFile As String = "\en_CLICK.XML"
    Public Const constMinimalGrammar As String = "\min.xml"
    Public Const constAPIFile As String = "\api.xml"
    Public Const constInactiveFile As String = "\_inactive.xml"
    Public Const constCusomizationFile As String = "\customization.xml"
	'Limit Commands
    Public Const constCustomCommandLimit As Integer = 35
    Public Const constRegisteredCustomCommandLimit As Integer = 75
    Public Const constTrialLength As Integer = 15
    Public Const constMaxUses As Integer = 90
	
	'Basic User Profile Serialization
    Public sGrammarFile As String
    Public sClientTab As String
    Public sClientTabLabelText As String
    Public sClientTabImg As String
    Public sClientGrammar As String
    Public sClientCommands As String
	
	Public Const sProfileFile As String = "\profiles.xml"
	
End Module
