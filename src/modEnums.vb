' Defines enumerations for grammar states, dictation position and result kinds, custom command
' kinds, and activation and registration status. Every member is given an explicit value of 1 or
' more, so a variable of any of these types left at its default of 0 matches no member.
Option Explicit On
Option Strict On

Module modEnums
	
	Public Enum daltavoGrammarState
        BasicMode = 1   'allow normal commands
        MuteMode = 2    'ignore all commands except daltavo bye, wake daltavo
        DictationMode = 3 'treat speech as dictation in selected application
        GamingMode = 4 'activate buttons
        APIMode = 5 'security mode
	End Enum	
	
    Public Enum daltavoDictationPosition
        SentenceStart = 1
        SentenceMiddle = 2
    End Enum
	
	Public Enum daltavoDictationResultType
		DictationStart = 1
		DictationStop = 2
		DictationSpell = 3
		DictationOther = 4
		DictationFreeForm = 5
        DictationControl = 6
        DictationNewSentence = 7
	End Enum
	
	Public Enum daltavoCustomCommandTypes
		Webcommand = 1
		Directory = 2
		Program = 3
		CommandLineParam = 4
	End Enum

    Public Enum daltavoActivationStates
        RegisteredKey = 1
        RegisteredNoKey = 2
        Unregistered = 3
    End Enum

    Public Enum RegStatusCode
        REGISTERED_FREE = 1
        FREE = 2
    End Enum

    Public Enum RegStateType
        premium = 1
        standard = 2
    End Enum

    Public Enum RTType
        ''' <summary>
        ''' Shares the value 2 with RegStateType.standard, so both convert to the same integer.
        ''' </summary>
        standard = 2
    End Enum

    Public Enum RegId
        daltavo = 2
    End Enum
End Module
