Imports System.Globalization
Imports System.IO

''' <summary>
''' The start mode, the save limits and the trial's working-time record.
''' </summary>
Public Class clsSettingsGlobal
    Public eTerminationHandler As TERMDO = TERMDO.Work_Alive_Proxies
    Public eStart As START_AUTOSTART = START_AUTOSTART.Do_Nothing
    Public eWorkingTime As Date
    Public eAfterWorkingTime As Date
    ' True when the settings file holds the user's own list of source addresses.
    Public bIniSourceChanged As Boolean = False

    ''' <summary>
    ''' Reads the trial record: the day the trial began and the working hours. The first run
    ''' writes it. Ok while the trial runs, EX_SYSTEM_REQ_BY_USER_UNABLE once g_nTrialDay days
    ''' have passed, EX_UNKNOWN when the record cannot be written or read.
    ''' </summary>
    Public Function AUT_Read_Time_And_Since() As RETVAL
        Dim sFile As String = Application.StartupPath & strApprox_Index_File
        Try
            If Not File.Exists(sFile) Then
                File.WriteAllLines(sFile, New String() {Date.Today.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture), "08:00", "17:00"})
            End If
            Dim sLines As String() = File.ReadAllLines(sFile)
            Dim datSince As Date = Date.ParseExact(sLines(0).Trim(), "yyyy-MM-dd", CultureInfo.InvariantCulture)
            eWorkingTime = Date.ParseExact(sLines(1).Trim(), "HH:mm", CultureInfo.InvariantCulture)
            eAfterWorkingTime = Date.ParseExact(sLines(2).Trim(), "HH:mm", CultureInfo.InvariantCulture)
            If datSince.AddDays(g_nTrialDay) < Date.Today Then
                Return RETVAL.EX_SYSTEM_REQ_BY_USER_UNABLE
            End If
            Return RETVAL.Ok
        Catch ex As Exception
            Return RETVAL.EX_UNKNOWN
        End Try
    End Function
End Class
