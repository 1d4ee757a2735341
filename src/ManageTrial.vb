Option Strict Off
Option Explicit On
''' <summary>
''' The trial and licence state. A copy may be used while it is premium, or while its trial runs:
''' constTrialLength days from the first use and fewer than constMaxUses uses.
''' </summary>
Public Class ManageTrial
    Public eRegistrationState As Integer
    Public dtCheckAgainstDate As Date
    Private dtFirstUse As Date
    Private iUses As Integer

    Public Function isRegistered() As Boolean
        If eRegistrationState = RegStatusCode.REGISTERED_FREE Then Return True
        getPremiumUseDate()
        getUseCounter()
        Return Now < DateAdd(DateInterval.Day, constTrialLength, dtFirstUse) And iUses < constMaxUses
    End Function

    Public ReadOnly Property isTrial() As Boolean
        Get
            Return eRegistrationState <> RegStatusCode.REGISTERED_FREE
        End Get
    End Property

    ''' <summary>
    ''' The first use starts the trial; it is written once and read back on every later start.
    ''' </summary>
    Public Sub getPremiumUseDate()
        Dim sDay As String = readINI("date", "firstuseday", "", 100)
        Dim sMonth As String = readINI("date", "firstusemonth", "", 100)
        Dim sYear As String = readINI("date", "firstuseyear", "", 100)
        If IsNumeric(sDay) And IsNumeric(sMonth) And IsNumeric(sYear) Then
            dtFirstUse = DateSerial(sYear, sMonth, sDay)
        Else
            dtFirstUse = Today
            writeINI("date", "firstuseday", dtFirstUse.Day.ToString)
            writeINI("date", "firstusemonth", dtFirstUse.Month.ToString)
            writeINI("date", "firstuseyear", dtFirstUse.Year.ToString)
        End If
    End Sub

    Public Sub getUseCounter()
        Dim sUses As String = readINI("date", "uses", "0", 100)
        iUses = If(IsNumeric(sUses), CInt(sUses), constMaxUses)
    End Sub

    Public Sub addUse()
        getUseCounter()
        iUses += 1
        writeINI("date", "uses", iUses.ToString)
    End Sub

    ''' <summary>
    ''' Leaves dtCheckAgainstDate at Nothing when no check date has been saved.
    ''' </summary>
    Public Sub getCheckAgainstDate()
        Dim sDay As String = readINI("date", "checkday", "", 100)
        Dim sMonth As String = readINI("date", "checkmonth", "", 100)
        Dim sYear As String = readINI("date", "checkyear", "", 100)
        If IsNumeric(sDay) And IsNumeric(sMonth) And IsNumeric(sYear) Then
            dtCheckAgainstDate = DateSerial(sYear, sMonth, sDay)
        Else
            dtCheckAgainstDate = Nothing
        End If
    End Sub

    Public Sub saveCheckAgainstDate(ByVal sDay As String, ByVal sMonth As String, ByVal sYear As String)
        writeINI("date", "checkday", sDay)
        writeINI("date", "checkmonth", sMonth)
        writeINI("date", "checkyear", sYear)
    End Sub

    Public Function readINI(ByVal sSection As String, ByVal sKey As String, ByVal sDefault As String, ByVal iStringLength As Short) As String
        Return Utilities.readINI(sSection, sKey, sDefault, iStringLength)
    End Function

    Public Sub writeINI(ByVal sSection As String, ByVal sKey As String, ByVal sValue As String)
        Utilities.writeINI(sSection, sKey, sValue)
    End Sub
End Class
