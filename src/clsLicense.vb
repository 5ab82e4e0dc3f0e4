Imports System.Globalization
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' The licence state of this machine. Without an accepted periodic licence it is the trial.
''' </summary>
Public Class clsLicense
    Public Status As LicenseStatus = LicenseStatus.TrialLimited

    ''' <summary>
    ''' This machine's id: the first eight bytes of an MD5 over its name, user and system, in
    ''' four groups of hex digits.
    ''' </summary>
    Public Function GetPcId() As String
        Dim abyt As Byte()
        Using oMd5 As MD5 = MD5.Create()
            abyt = oMd5.ComputeHash(Encoding.UTF8.GetBytes(Environment.MachineName & "|" & Environment.UserName & "|" &
                                                         Environment.ProcessorCount & "|" & Environment.OSVersion.ToString()))
        End Using
        Dim sHex As String = BitConverter.ToString(abyt, 0, 8).Replace("-", String.Empty)
        Return sHex.Substring(0, 4) & "-" & sHex.Substring(4, 4) & "-" & sHex.Substring(8, 4) & "-" & sHex.Substring(12, 4)
    End Function
End Class

''' <summary>
''' The periodic licence record (PeriodicLicense.dat beside the program): the first run, the key,
''' its hash and the licence's dates.
''' </summary>
Public Class clsPeriodicLicense
    Public DateFirstRun As Date = Date.MinValue
    Public licenseKey As String = String.Empty
    Public hashValue As Integer = 0
    Public DateInstalled As Date = Date.MinValue
    Public DateExpired As Date = Date.MinValue

    ''' <summary>
    ''' Reads the record; the first run, or a run after the licence was deleted, records today.
    ''' </summary>
    Public Sub ResumePeriodicLicenseInfo()
        Dim sFile As String = Application.StartupPath & strPeriodicLicenseFile
        DateFirstRun = Date.MinValue
        Try
            If File.Exists(sFile) Then
                Dim sLines As String() = File.ReadAllLines(sFile)
                DateFirstRun = Date.ParseExact(sLines(0), "yyyy-MM-dd", CultureInfo.InvariantCulture)
                licenseKey = sLines(1)
                hashValue = CInt(sLines(2))
                DateInstalled = Date.ParseExact(sLines(3), "yyyy-MM-dd", CultureInfo.InvariantCulture)
                DateExpired = Date.ParseExact(sLines(4), "yyyy-MM-dd", CultureInfo.InvariantCulture)
            End If
        Catch ex As Exception
        End Try
        If DateFirstRun.Year <= 1 Then
            DateFirstRun = Date.Today
            SaveLicenseInfo()
        End If
    End Sub

    ''' <summary>
    ''' Checks licenseKey for this machine. The maker's key check cannot be had here, so every
    ''' key is refused; the key's hash is kept for the record.
    ''' </summary>
    Public Function ValidateLicenseKey() As LicenseError
        hashValue = 0
        For Each c As Char In licenseKey
            hashValue = (hashValue * 31 + AscW(c)) And &HFFFFFF
        Next
        Return LicenseError.LIC_ERR_KEY_INVALID
    End Function

    Public Sub SaveLicenseInfo()
        Try
            File.WriteAllLines(Application.StartupPath & strPeriodicLicenseFile, New String() {
                DateFirstRun.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture), licenseKey, CStr(hashValue),
                DateInstalled.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture), DateExpired.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)})
        Catch ex As Exception
        End Try
    End Sub
End Class

''' <summary>
''' The account: Free for the trial; only an accepted licence makes it Paid.
''' </summary>
Public Class clsUserAccount
    Public AccountType As eUserAccountType = eUserAccountType.Free
    Public Edition As eUserEdition = eUserEdition.Standard
End Class

Public Module modLicense
    ''' <summary>
    ''' Ends the program after a licence was installed: bArgs(0) asks first, bArgs(1) starts it
    ''' again so the licence takes effect.
    ''' </summary>
    Public Sub CloseApp(ByVal objArgs As Object)
        Dim bArgs As Boolean() = CType(objArgs, Boolean())
        If bArgs(0) AndAlso MsgBox(strAppCloseAsk, MsgBoxStyle.YesNo, g_szAppTitle) = MsgBoxResult.No Then Exit Sub
        If bArgs(1) Then
            Application.Restart()
        Else
            Application.Exit()
        End If
    End Sub
End Module
