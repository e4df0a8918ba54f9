Imports System.Globalization

''' <summary>
''' Licence check, grace period and the count of Send clicks. The values are kept with
''' GetSetting/SaveSetting under the application name that RegistrationForm stores the key under.
''' </summary>
Module ClickTracker

    ' Key strings: chi for the user code and the settings name, chd for the licence key.
    Public Const chi As String = "PFM-user-code"
    Public Const chd As String = "PFM-licence-key"

    Private Const GraceDays As Long = 30
    Private Const ExtensionDays As Long = 10

    ' The days left, as preatirziu last computed them.
    Public lZileramase As Long

    ''' <summary>
    ''' This machine and user, the same from run to run.
    ''' </summary>
    Public ReadOnly Property hs As String
        Get
            Return Environment.MachineName & "\" & Environment.UserName
        End Get
    End Property

    Private Function AppName() As String
        Return SymmCrypto.e(My.Application.Info.AssemblyName & My.Application.Info.Version.Major.ToString, chi)
    End Function

    Public Function ein() As Boolean
        Dim sTmp As String = SymmCrypto.d(GetSetting(AppName(), "position", "lk", ""), chd)
        Return sTmp.Length > 0 And sTmp = hs
    End Function

    ''' <summary>
    ''' The grace period runs from the first call, whose date is kept. A first-run date in the
    ''' future counts as today.
    ''' </summary>
    Public Function preatirziu() As Long
        Dim sFirstRun As String = GetSetting(AppName(), "position", "fr", "")
        If sFirstRun = "" Then
            sFirstRun = Today.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
            SaveSetting(AppName(), "position", "fr", sFirstRun)
        End If

        Dim lDays As Long = GraceDays - Math.Max(0, DateDiff(DateInterval.Day, Date.ParseExact(sFirstRun, "yyyy-MM-dd", CultureInfo.InvariantCulture), Today))
        If GetSetting(AppName(), "position", "ex", "") <> "" Then
            lDays += ExtensionDays
        End If
        lZileramase = Math.Max(0, lDays)
        Return lZileramase
    End Function

    ''' <summary>
    ''' Grants the extension for sending the user code, once per installation.
    ''' </summary>
    Public Sub ex()
        SaveSetting(AppName(), "position", "ex", "1")
    End Sub

    Public Sub InregClickuri()
        SaveSetting(AppName(), "position", "cl", CStr(CiteClickuri() + 1))
    End Sub

    Public Function CiteClickuri() As Long
        Return CLng(GetSetting(AppName(), "position", "cl", "0"))
    End Function

End Module
