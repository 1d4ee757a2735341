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
        dtFirstUse = readDate("firstuse")
        If dtFirstUse = Nothing Then
            dtFirstUse = Today
            writeDate("firstuse", dtFirstUse.Day.ToString, dtFirstUse.Month.ToString, dtFirstUse.Year.ToString)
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
        dtCheckAgainstDate = readDate("check")
    End Sub

    Public Sub saveCheckAgainstDate(ByVal sDay As String, ByVal sMonth As String, ByVal sYear As String)
        writeDate("check", sDay, sMonth, sYear)
    End Sub

    ''' <summary>
    ''' A date kept as the [date] keys sKey + "day", "month" and "year"; Nothing when one is missing.
    ''' </summary>
    Private Function readDate(ByVal sKey As String) As Date
        Dim sDay As String = readINI("date", sKey & "day", "", 100)
        Dim sMonth As String = readINI("date", sKey & "month", "", 100)
        Dim sYear As String = readINI("date", sKey & "year", "", 100)
        If IsNumeric(sDay) And IsNumeric(sMonth) And IsNumeric(sYear) Then Return DateSerial(sYear, sMonth, sDay)
        Return Nothing
    End Function

    Private Sub writeDate(ByVal sKey As String, ByVal sDay As String, ByVal sMonth As String, ByVal sYear As String)
        writeINI("date", sKey & "day", sDay)
        writeINI("date", sKey & "month", sMonth)
        writeINI("date", sKey & "year", sYear)
    End Sub

    Public Function readINI(ByVal sSection As String, ByVal sKey As String, ByVal sDefault As String, ByVal iStringLength As Short) As String
        Return Utilities.readINI(sSection, sKey, sDefault, iStringLength)
    End Function

    Public Sub writeINI(ByVal sSection As String, ByVal sKey As String, ByVal sValue As String)
        Utilities.writeINI(sSection, sKey, sValue)
    End Sub
End Class
