Option Compare Text
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
''' <summary>
''' Shared helpers and globals used across the forms; the module sets Option Compare Text, so every
''' = and Like comparison in it ignores case.
''' </summary>
Module modMain

    ''' <summary>
    ''' False until CheckRegistration finds a matching key; nothing else in this module sets it.
    ''' </summary>
    Public gbRegStatus As Boolean
    Public gCompanyName As String
    ''' <summary>
    ''' fMessage is created as soon as the module is first used, while fProgress is not created here
    ''' and stays Nothing until assigned.
    ''' </summary>
    Public fMessage As New frmMessage
    Public fProgress As frmProgress

    ''' <summary>
    ''' Reads from HKEY_LOCAL_MACHINE\Software\EasyEmailSender, a different store from the
    ''' GetSetting calls below, which use the per-user VB settings area. The value comes back
    ''' through a String, so numeric registry values are returned as text. Before the key exists, as
    ''' on a first run, DefualtValue is returned.
    ''' </summary>
    Public Function GetRegistrySetting(ByVal SoftName As String, ByVal Subkey As String, ByVal SettingName As String, ByVal DefualtValue As Object) As Object
        On Error Resume Next

        'Open Registry 
        Dim hkSoftware, hkProgram As Microsoft.Win32.RegistryKey

        hkSoftware = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software")
        hkProgram = hkSoftware.OpenSubKey("EasyEmailSender")

        'Read Value 
        Dim szTemp As String = hkProgram.GetValue(SettingName, DefualtValue)
        GetRegistrySetting = If(szTemp, DefualtValue)
        hkProgram.Close()
        hkSoftware.Close()

    End Function

    ''' <summary>
    ''' CreateSubKey opens the key or creates it if absent. Writing under HKEY_LOCAL_MACHINE usually
    ''' needs administrator rights, and with On Error Resume Next a refused write ends without any
    ''' error reaching the caller.
    ''' </summary>
    Public Sub SaveRegistrySetting(ByVal SoftName As String, ByVal Subkey As String, ByVal SettingName As String, ByVal Value As Object)
        On Error Resume Next

        'Open Registry 
        Dim hkSoftware, hkProgram As Microsoft.Win32.RegistryKey

        hkSoftware = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software", True)
        hkProgram = hkSoftware.CreateSubKey("EasyEmailSender")

        'Save Value 
        hkProgram.SetValue(SettingName, Value)
        hkProgram.Close()
        hkSoftware.Close()

    End Sub

    ''' <summary>
    ''' A secret such as the relay password is stored encrypted for the current Windows user
    ''' (DPAPI), as Base64 text, instead of as plain text.
    ''' </summary>
    Public Function ProtectSetting(ByVal sText As String) As String
        Return Convert.ToBase64String(System.Security.Cryptography.ProtectedData.Protect(System.Text.Encoding.UTF8.GetBytes(sText), Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser))
    End Function

    ''' <summary>
    ''' Reverses ProtectSetting. A value saved before passwords were protected does not decrypt
    ''' and is returned as it is stored.
    ''' </summary>
    Public Function UnprotectSetting(ByVal sStored As String) As String
        Try
            Return System.Text.Encoding.UTF8.GetString(System.Security.Cryptography.ProtectedData.Unprotect(Convert.FromBase64String(sStored), Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser))
        Catch ex As Exception
            Return sStored
        End Try
    End Function

    ''' <summary>
    ''' Compares the stored RegKey with one fixed string, ignoring case. CustName is read into
    ''' gCompanyName only on a match, so on a mismatch it keeps whatever it held before.
    ''' </summary>
    Public Sub CheckRegistration()
        On Error Resume Next
        Dim sRegKey As String
        sRegKey = GetSetting("EasyEmailSender", "Settings", "RegKey", "")
        If sRegKey = "EES-43086-HY68S-N10WZ-16JPO" Then
            gbRegStatus = True
            gCompanyName = GetSetting("EasyEmailSender", "Settings", "CustName", "")
        Else
            gbRegStatus = False
        End If
    End Sub

    ''' <summary>
    ''' Tries the record's known layouts in order and returns the first part that passes
    ''' IsEMailAddress. Any record that does not exit inside a branch falls through to the
    ''' space-split search at the end, which returns "" when no token validates.
    ''' </summary>
    Public Function GetEmailFromMailListRecord(ByVal sRecord As String) As String
        On Error Resume Next
        Dim sResult As String = sRecord
        Dim sTemp As String
        Dim dnn As Short
        Dim tpEmail() As String
        If IsEMailAddress(sResult, "") = True Then
            GetEmailFromMailListRecord = sRecord
        ElseIf Left(sRecord, 1) = "<" And Right(sRecord, 1) = ">" Then
            GetEmailFromMailListRecord = Mid(sRecord, 2, Len(sRecord) - 2)
            If IsEMailAddress(GetEmailFromMailListRecord, "") Then Exit Function
        ElseIf sRecord Like "*<*@*>" Then
            tpEmail = Split(Replace(sRecord, ">", "", 1, _
            Len(sRecord), vbTextCompare), "<", _
            , vbTextCompare)
            For dnn = 0 To UBound(tpEmail)
                sTemp = tpEmail(dnn)
                If IsEMailAddress(sTemp, "") = True Then
                    GetEmailFromMailListRecord = tpEmail(dnn)
                    Exit Function
                End If
            Next
        ElseIf sRecord Like """*""*<*@*>" Then
            tpEmail = Split(Replace(sRecord, ">", "", 1, _
            Len(sRecord), vbTextCompare), "<", _
            , vbTextCompare)
            For dnn = 0 To UBound(tpEmail)
                sTemp = tpEmail(dnn)
                If IsEMailAddress(sTemp, "") = True Then
                    GetEmailFromMailListRecord = tpEmail(dnn)
                    Exit Function
                End If
            Next
        ElseIf sRecord Like """*"" *@*" Then
            tpEmail = Split(sRecord, """", _
            , vbTextCompare)
            For dnn = 0 To UBound(tpEmail)
                sTemp = Trim(tpEmail(dnn))
                If IsEMailAddress(sTemp, "") = True Then
                    GetEmailFromMailListRecord = Trim(tpEmail(dnn))
                    Exit Function
                End If
            Next
        ElseIf sRecord Like """* *""" Then
            tpEmail = Split(Mid(sRecord, 1, Len(sRecord) - 1), _
            " ", , vbTextCompare)
            For dnn = 0 To UBound(tpEmail)
                sTemp = Trim(tpEmail(dnn))
                If IsEMailAddress(sTemp, "") = True Then
                    GetEmailFromMailListRecord = Trim(tpEmail(dnn))
                    Exit Function
                End If
            Next
        ElseIf sRecord Like "'* *'" Then
            tpEmail = Split(Mid(sRecord, 1, Len(sRecord) - 1), _
            " ", , vbTextCompare)
            For dnn = 0 To UBound(tpEmail)
                sTemp = Trim(tpEmail(dnn))
                If IsEMailAddress(sTemp, "") = True Then
                    GetEmailFromMailListRecord = Trim(tpEmail(dnn))
                    Exit Function
                End If
            Next
        End If
        tpEmail = Split(sRecord, " ", , vbTextCompare)
        For dnn = 0 To UBound(tpEmail)
            sTemp = Trim(tpEmail(dnn))
            If IsEMailAddress(sTemp, "") = True Then
                GetEmailFromMailListRecord = Trim(tpEmail(dnn))
                Exit Function
            End If
        Next
        GetEmailFromMailListRecord = ""
    End Function

    ''' <summary>
    ''' Runs the checks in order; the first one that fails sets sReason and returns False. Callers
    ''' in this module pass a literal "", so they get only the Boolean.
    ''' </summary>
    Public Function IsEMailAddress(ByVal sEmail As String, _
            Optional ByRef sReason As String = "") As Boolean
        On Error GoTo ErrorHandle
        Dim k As Short, sUnit As String
        'repair header of Email address chars
        sEmail = Trim(sEmail)
        If Len(sEmail) < 8 Then
            IsEMailAddress = False
            sReason = "Too short"
            Exit Function
        End If
        If InStr(sEmail, "@", vbTextCompare) = 0 Then
            IsEMailAddress = False
            sReason = "Missing the @"
            Exit Function
        End If
        If InStr(InStr(sEmail, "@", vbTextCompare) + 1, sEmail, _
        "@", vbTextCompare) <> 0 Then
            IsEMailAddress = False
            sReason = "Too many @"
            Exit Function
        End If
        If InStr(sEmail, ".", vbTextCompare) = 0 Then
            IsEMailAddress = False
            sReason = "Missing the period"
            Exit Function
        End If
        ' InStr finds only the first @ and the first period, so this check looks at those two
        ' characters alone.
        If InStr(sEmail, "@", vbTextCompare) = 1 _
        Or InStr(sEmail, "@", vbTextCompare) = Len(sEmail) _
        Or InStr(sEmail, ".", vbTextCompare) = 1 _
        Or InStr(sEmail, ".", vbTextCompare) = Len(sEmail) Then
            IsEMailAddress = False
            sReason = "Invalid format"
            Exit Function
        End If
        ' Allowed characters are only letters, digits, @ . - and _; any other character, such as +
        ' or a space, rejects the address.
        For k = 1 To Len(sEmail)
            sUnit = Mid(sEmail, k, 1)
            If LCase(sUnit) Like "[a-z]" _
            Or sUnit = "@" _
            Or sUnit = "." _
            Or sUnit = "-" _
            Or sUnit = "_" _
            Or IsNumeric(sUnit) Then
                'Acceptable char
            Else
                IsEMailAddress = False
                sReason = "Invalid character"
                Exit Function
            End If
        Next
        k = 0
        On Error Resume Next
        sUnit = Right(sEmail, 4)
        If InStr(sUnit, ".", vbTextCompare) Then
            If Left(sUnit, 1) = "." Then
                sUnit = Right(sUnit, 3)
            End If
            If Left(Right(sUnit, 3), 1) = "." Then
                sUnit = Right(sUnit, 2)
            End If
            If Left(Right(sUnit, 2), 1) = "." Then
                sUnit = Right(sUnit, 1)
            End If
            If Len(sUnit) < 2 Then
                IsEMailAddress = False
                sReason = "Suffix too short"
                Exit Function
            End If
        End If
        If Len(sUnit) > 3 Then
            IsEMailAddress = False
            sReason = "Suffix too long"
            Exit Function
        End If

        sReason = vbNullString
        IsEMailAddress = True
        Exit Function
' Any runtime error before the suffix checks lands here and returns False, leaving sReason as it
' was.
ErrorHandle:
        'it is not email address
    End Function
    ''' <summary>
    ''' When AutoDetect is "yes" (any case), returns the saved AutoDnsServer, which is "" if it was
    ''' never saved. Otherwise it returns AltDnsServer, falling back to m_dns.GetDefaultNS, which is
    ''' called in both cases.
    ''' </summary>
    Public Function GetDnsServer() As String
        On Error Resume Next
        Dim m_dns As New DnsQuery
        Dim sDns, sAutoDetect As String
        sDns = m_dns.GetDefaultNS
        sAutoDetect = GetSetting("EasyEmailSender", "Settings", "AutoDetect", "no")
        If sAutoDetect = "yes" Then
            GetDnsServer = GetSetting("EasyEmailSender", "Settings", "AutoDnsServer", "")
        Else
            GetDnsServer = GetSetting("EasyEmailSender", "Settings", "AltDnsServer", sDns)
        End If
    End Function 'GetDnsServer

    Public Function GetDnsTOSetting() As Long
        On Error Resume Next
        Dim sDnsTO As String
        ' Val reads only the leading number, so "10x" gives 10 and "abc" gives 0.
        sDnsTO = GetSetting("EasyEmailSender", "Settings", "TimeOut", "5")
        GetDnsTOSetting = Val(sDnsTO)
    End Function 'GetDnsTOSetting
    Public Function GetSmtpTOSetting() As Long
        On Error Resume Next
        Dim sSmtpTO As String
        ' Defaults to 30 when SmtpTo is not stored; the same Val parsing as above applies.
        sSmtpTO = GetSetting("EasyEmailSender", "Settings", "SmtpTo", "30")
        GetSmtpTOSetting = Val(sSmtpTO)
    End Function
    Public Function GetTempFilePath() As String
        On Error Resume Next
        Dim sTempFile As String
        sTempFile = GetSetting("EasyEmailSender", "Settings", "TempPath", "")
        ' An empty TempPath means tempemails.txt in the application's startup folder.
        If sTempFile = "" Then
            sTempFile = Application.StartupPath & "\tempemails.txt"
            GetTempFilePath = sTempFile
        Else
            GetTempFilePath = sTempFile
        End If
    End Function

    ''' <summary>
    ''' Opens a document or a web address with the system's handler. Mono cannot shell-open one
    ''' itself, so on Unix xdg-open does.
    ''' </summary>
    Public Sub OpenWithSystemHandler(ByVal sTarget As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", """" & sTarget.Replace("\", "/") & """")
        Else
            Process.Start(sTarget)
        End If
    End Sub

    ''' <summary>
    ''' Returns 0 when the file is missing, and also when reading throws, because the Catch leaves
    ''' the return value at its default.
    ''' </summary>
    Public Function GetRecordCount(ByVal sFileName As String) As Long
        Dim lCount As Long, sr As System.IO.StreamReader
        If Not System.IO.File.Exists(sFileName) Then
            GetRecordCount = 0
            Exit Function
        End If
        Try
            sr = New System.IO.StreamReader(sFileName, False)
            ' Counts lines using Peek and ReadLine. A final line break adds no extra record, so
            ' the text "a", newline, "b", newline counts as 2.
            While sr.Peek <> -1
                sr.ReadLine()
                lCount += 1
            End While
            sr.Close()
            Return lCount
        Catch ee As Exception
            'error
        End Try
    End Function
End Module
