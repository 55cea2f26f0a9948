Imports System.Security
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices

''' <summary>
''' Holds the application's shared state and helpers: settings paths and values, the shared AES
''' transforms, window-text helpers and reply parsing. Main calls Connect first, and Connect fills
''' the globals that the other methods read: the grammar strings used by checkRegex, the IP list,
''' and the encryptor and decryptor used by Sencrypt and Sdecrypt. If Connect fails partway, the
''' later globals stay unset. The window helpers form a separate chain: GetChildWindowHandles walks
''' child windows through GetWindow, and GetWindowText reads each window's caption with two
''' SendMessage calls.
''' </summary>
Module MainModule

    Public Const WM_GETTEXT As Long = &HD
    Public Const WM_GETTEXTLENGTH As Long = &HE
    Public Const GW_ENABLEDPOPUP As Long = 6
    Public Const BM_CLICK As Long = &HF5

    Public isRegisteredUser As Boolean
    Public Declare Auto Function GetWindow Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal uCmd As Long) As IntPtr
    Public Const GW_CHILD As Long = 5
    Public Const GW_HWNDNEXT As Long = 2
    Declare Auto Function SendMessageA Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As IntPtr, ByRef lParam As IntPtr) As IntPtr
    Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByRef lParam As IntPtr) As IntPtr
    ''' <summary>
    ''' Passes a StringBuilder so the target window can write its text straight into the builder's
    ''' buffer; wparam tells the window how many characters that buffer holds.
    ''' </summary>
    <DllImport("User32.dll", EntryPoint:="SendMessage", CharSet:=CharSet.Auto)>
    Public Function SendMessageString(ByVal hwnd As IntPtr, ByVal wMsg As Int32, ByVal wparam As Int32, ByVal lparam As System.Text.StringBuilder) As IntPtr
    End Function
    Public RequestLock As String
    ''' <summary>
    ''' Returns only direct children, not grandchildren. It starts at the first child (GW_CHILD) and
    ''' follows GW_HWNDNEXT siblings until GetWindow returns a zero handle, so a window with no
    ''' children gives an empty list.
    ''' </summary>
    Public Function GetChildWindowHandles(ByVal ParentWindowHandle As IntPtr) As System.Collections.ArrayList
        Dim list As New System.Collections.ArrayList()
        Dim childHandle As IntPtr = GetChildWindowHandle(ParentWindowHandle)
        While Not childHandle.Equals(IntPtr.Zero)
            list.Add(childHandle)
            childHandle = GetNextWindowHandle(childHandle)
        End While
        Return list
    End Function
    Public Function GetChildWindowHandle(ByVal ParentWindowHandle As IntPtr) As IntPtr
        Return GetWindow(ParentWindowHandle, GW_CHILD)
    End Function
    Public Function GetNextWindowHandle(ByVal CurrentWindowhandle As IntPtr) As IntPtr
        Return GetWindow(CurrentWindowhandle, GW_HWNDNEXT)
    End Function
    ''' <summary>
    ''' Gets the text length with WM_GETTEXTLENGTH, then fetches the text with WM_GETTEXT into a
    ''' buffer one character larger to leave room for the terminating null. For example, a caption
    ''' "OK" reports 2, so the buffer holds 3 and "OK" comes back.
    ''' </summary>
    Public Function GetWindowText(ByVal WindowHandle As IntPtr) As String
        Dim lpLength As IntPtr = SendMessageA(WindowHandle, WM_GETTEXTLENGTH, New IntPtr(0), IntPtr.Zero)
        Dim textBuf As New System.Text.StringBuilder(lpLength.ToInt32 + 1)
        SendMessageString(WindowHandle, WM_GETTEXT, lpLength.ToInt32 + 1, textBuf)
        Return textBuf.ToString()
    End Function

    Public SNo As String
    Public ConStr As String
    Public AppPath As String
    Public ObjPortNumber As String
    Public Dia As Dialog
    Public Dia1 As Dialog1
    Public Dia2 As Dialog2
    Public ObjHttpListener As frmHttpListener
    Public ObjMDI As MDIParent1 = New MDIParent1()
    Public ObjAboutUs As frmAboutUs1
    Public ObjGrammerSettings As frmGrammerSettings
    Public ObjLoginDetail As frmLoginDetail
    Public ObjLoginUrlSetting As frmLoginUrlSetting
    Public objSecuritySettings As frmSecuritySettings
    Public objOtherSettings As frmOtherSettings
    Public WebReq As System.Net.WebRequest
    Public Response As System.Net.HttpWebResponse
    Public st As System.IO.Stream
    Public sr As System.IO.StreamReader
    Public respmsg As String = ""
    Public reqcounter As Integer = 0
    Public reqlog As String = ""
    Public TimerCnt As Integer = 0
    Public AttemptCnt As Integer = 0
    Public PORT_FILE As String
    Public GRAMMER_FILE As String
    Public FAILGRAMMER_FILE As String
    Public IP_FILE As String

    Public StrGrammerSuc, StrGrammerFail As String
    Public FlagTataRechOnGoing, FlagVideoconRechOnGoing, FlagDthRechOnGoing As Boolean
    Public FlagTataRefOnGoing, FlagVideoconRefOnGoing, FlagDthRefOnGoing As Boolean
    Public FlagElementFound, FlagRefFullPage, FlagRefreshLink As Boolean


    ''' <summary>
    ''' Key buffer of 32 bytes and IV buffer of 16 bytes. Connect builds the shared encryptor and
    ''' decryptor from whatever these hold at the moment it runs.
    ''' </summary>
    Public KEY_128 As Byte() = New Byte(31) {}
    Public IV_128 As Byte() = New Byte(15) {}
    Public symmetricKey As RijndaelManaged = New RijndaelManaged()
    Public enc As UTF8Encoding
    Public encryptor, decryptor As ICryptoTransform
    Public DthUser As Object = ""
    Public DthPassword As String = ""
    Public DthRetryLogin As Boolean

    Public ObjLoginUrl As String
    Public AltMobileno As String


    Public Declare Unicode Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringW" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    Public Declare Function GetPrivateProfileSectionNames Lib "kernel32.dll" Alias "GetPrivateProfileSectionNamesA" (ByVal lpReturnedString As IntPtr, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    Public ObjIpSecurity As Boolean
    Public ObjTokenSecurity As Boolean
    Public ipList As New List(Of String)
    Public objToken As String

    ''' <summary>
    ''' Connect must run before the message loop starts, because the forms and helpers read the
    ''' paths, grammars and crypto transforms it sets up. The registration flag is also read before
    ''' the main MDI form is shown.
    ''' </summary>
    Sub Main()
        Application.EnableVisualStyles()
        Connect()
        isRegisteredUser = New AxactiveLock1884.AxActiveLock().RegisteredUser
        Application.Run(ObjMDI)
    End Sub

    ''' <summary>
    ''' Loads every settings file, then prepares the crypto transforms. Any exception shows a
    ''' message box and skips the remaining steps. If that happens, encryptor and decryptor stay
    ''' unset, and Sencrypt and Sdecrypt then fail inside their own Try blocks and return an empty
    ''' string.
    ''' </summary>
    Sub Connect()
        Try

            ' Removes "\bin\debug" case-insensitively, so a build run from the debug output folder
            ' reads its settings files from the project folder instead.
            AppPath = Replace(Application.StartupPath, "\bin\debug", "", , , vbTextCompare)
             
            PORT_FILE = AppPath + "\SettingsPort.txt"
            GRAMMER_FILE = AppPath + "\SettingsGrammer.txt"
            FAILGRAMMER_FILE = AppPath + "\SettingsFailGrammer.txt"
            IP_FILE = AppPath + "\IP.txt"

            Dim fileprt As New FileInfo(PORT_FILE)
            ' The port file is line-based: the first line is the port number and the second is the
            ' login URL. A missing file leaves both values unset.
            If (fileprt.Exists) Then
                Dim sr As StreamReader = New StreamReader(PORT_FILE)
                ObjPortNumber = sr.ReadLine()
                ObjLoginUrl = sr.ReadLine()
                sr.Close()
            End If
            Dim fileGrammer As New FileInfo(GRAMMER_FILE)
            If (fileGrammer.Exists) Then
                Dim sr As StreamReader = New StreamReader(GRAMMER_FILE)
                StrGrammerSuc = sr.ReadToEnd
                sr.Close()
            End If
            Dim fileGrammerFail As New FileInfo(FAILGRAMMER_FILE)
            If (fileGrammerFail.Exists) Then
                Dim sr As StreamReader = New StreamReader(FAILGRAMMER_FILE)
                StrGrammerFail = sr.ReadToEnd
                sr.Close()
            End If

            ' Uses IP_FILE, so this call must come after the path assignments above.
            readIPFromFile()
            
            RequestLock = New String("2")
             
            ' Both transforms share the same key, IV and CBC mode, so text encrypted by Sencrypt
            ' can be read back by Sdecrypt.
            symmetricKey.Mode = CipherMode.CBC
            enc = New UTF8Encoding
            encryptor = symmetricKey.CreateEncryptor(KEY_128, IV_128)
            decryptor = symmetricKey.CreateDecryptor(KEY_128, IV_128)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the Base64 form of the UTF-8 bytes encrypted through the shared encryptor. Null or
    ''' empty input, or any exception, gives an empty string rather than an error.
    ''' </summary>
    Public Function Sencrypt(ByVal str As String) As String
        Dim Str1 As String = ""
        Try
            If Not String.IsNullOrEmpty(str) Then

                Dim ms As New MemoryStream()
                Dim CSEncrWrite As New CryptoStream(ms, encryptor, CryptoStreamMode.Write)

                CSEncrWrite.Write(enc.GetBytes(str), 0, enc.GetByteCount(str))
                ' Writes the final padded block. Without it, ms would be missing the last block
                ' and the Base64 output could not be decrypted.
                CSEncrWrite.FlushFinalBlock()
                Str1 = Convert.ToBase64String(ms.ToArray())
                ms.Close()
                CSEncrWrite.Close()
            End If
        Catch ex As Exception
        End Try
        Return Str1
    End Function
    ''' <summary>
    ''' Reverses Sencrypt: Base64-decodes the input, then decrypts it with the shared decryptor into
    ''' a buffer one byte longer than the ciphertext. Only the Vcount bytes actually read are turned
    ''' back into UTF-8 text. Bad Base64 or padding is caught and gives an empty string.
    ''' </summary>
    Public Function Sdecrypt(ByVal str As String) As String
        Dim Str1 As String = ""
        Try
            Dim Ebytes As Byte() = Convert.FromBase64String(str)
            Dim ms As New MemoryStream(Ebytes)
            Dim CSDecStream As New CryptoStream(ms, decryptor, CryptoStreamMode.Read)
            Dim Rbytes As Byte() = New Byte(Ebytes.Length) {}
            Dim Vcount As Integer = CSDecStream.Read(Rbytes, 0, Rbytes.Length)
            ms.Close()
            CSDecStream.Close()
            Str1 = enc.GetString(Rbytes, 0, Vcount)


        Catch ex As Exception
        End Try
        Return Str1
    End Function
    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal; for example,
    ''' it's becomes it''s.
    ''' </summary>
    Public Function Rep(ByVal s As String) As String
        Return s.Replace("'", "''")
    End Function
    ''' <summary>
    ''' Loads each line of IP_FILE as one entry, including blank lines. The list is cleared only
    ''' when the file exists, so a missing file keeps the entries from the previous load. Read
    ''' errors are prepended to reqlog instead of being raised.
    ''' </summary>
    Public Function readIPFromFile()
        Try
            Dim file As New FileInfo(IP_FILE)
            If (file.Exists) Then
                ipList.Clear()
                Dim sr As StreamReader = New StreamReader(IP_FILE)
                Do While sr.Peek <> -1
                    ipList.Add(sr.ReadLine())
                Loop
                sr.Close()
            End If
            file = Nothing
        Catch ex As Exception
            reqlog = reqlog.Insert(0, ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Keeps only the last ten characters and prefixes "91". For example, "09876543210" (11
    ''' characters) becomes "9876543210", which then becomes "919876543210". Inputs of ten
    ''' characters or fewer are prefixed unchanged, so "12345" gives "9112345".
    ''' </summary>
    Public Function Add91(ByVal mobno As String) As String
        If (mobno.Length > 10) Then
            mobno = mobno.Substring(mobno.Length - 10)
        End If
        Return "91" & mobno
    End Function
    Public Function fileexist(ByVal f As String) As Boolean
        Dim file As New FileInfo(f)
        If (file.Exists) Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Appends a line only when the file already exists, so this never creates a file. Write errors
    ''' are swallowed.
    ''' </summary>
    Public Sub WriteToFile(ByVal str As String, ByVal filename As String)
        Try
            If (File.Exists(filename)) Then
                Dim sw As New StreamWriter(filename, True)
                sw.WriteLine(str)
                sw.Close()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns just the first line of the file. A missing file or a read error gives "", while an
    ''' existing empty file gives Nothing from ReadLine.
    ''' </summary>
    Public Function ReadFromFile(ByVal filename As String)
        Dim uname As String = ""
        Try
            Dim file As New FileInfo(filename)
            If (file.Exists) Then
                Dim sr As StreamReader = New StreamReader(filename)
                uname = sr.ReadLine()
                sr.Close()
            End If
        Catch ex As Exception
            uname = ""
        End Try
        Return uname
    End Function
    ''' <summary>
    ''' Tries the success grammar first and the fail grammar second; each grammar may hold several
    ''' templates separated by "|", and the first template that matches decides the result. The
    ''' result is "Success" or "Fail" followed by name, mobileno, amt, bal and txid, with "NA" for
    ''' empty groups. Template text outside the placeholders is treated as regex syntax, so for
    ''' example "." matches any character. If no template matches, the result is "".
    ''' </summary>
    Public Function checkRegex(ByVal grammerMsg As String)
        Dim status As String = ""
        If (StrGrammerSuc <> "") Then
            If (StrGrammerSuc.Contains("|")) Then
                For Each strGram In (StrGrammerSuc.Split("|"))
                    ' Commas and parentheses become spaces and the ends are trimmed before "*" is
                    ' turned into spaces. A leading or trailing "*" therefore stays as a space and
                    ' must be matched literally.
                    Dim strVariable As String = Trim(strGram.Replace(",", " ").Replace("(", " ").Replace(")", " ")).Replace("*", " ")
                    ' Each placeholder becomes a named capture group. For example, "Recharge of Rs
                    ' <amt> to <mobileno> done" matches "Recharge of Rs 100 to 9876543210 done"
                    ' and gives "Success NA 9876543210 100 NA NA".
                    Dim strRegex As String = strVariable.Replace("<mobileno>", "(?<mobileno>\d+)").Replace("<amt>", "(?<amt>\d+)").Replace("<bal>", "(?<bal>\d+)").Replace("<txid>", "(?<txid>[A-Za-z0-9\-\.]+)").Replace("<anytext>", "(.*)").Replace("<name>", "(?<name>[a-zA-Z\s\.\,]+)").Replace("<txidalpha>", "(?<txidalpha>[A-Za-z0-9\-]+)").Replace("<anytextalpha>", "(?<anytextalpha>[A-Za-z0-9\,\.\-]+)").Replace("<optxid>", "(?<optxid>[A-Za-z0-9\-]+)")
                    ' The message gets the same clean-up as the template so both sides line up.
                    ' Repeating it on every template leaves the text unchanged after the first
                    ' pass.
                    grammerMsg = Trim(grammerMsg.Replace(",", " ").Replace("(", " ").Replace(")", " ")).Replace("*", " ")
                    Dim regex As New System.Text.RegularExpressions.Regex(strRegex, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                    Dim m As System.Text.RegularExpressions.Match = regex.Match(grammerMsg)
                    If (m.Success) Then
                        status = "Success"
                        ' Spaces are removed before testing, because the name pattern accepts
                        ' whitespace and a capture made only of spaces would otherwise count as a
                        ' name.
                        If m.Groups("name").Value.Replace(" ", "").Trim() = "" Then
                            status = status + " NA"
                        Else
                            status = status + " " + m.Groups("name").Value.Trim()
                        End If
                        If m.Groups("mobileno").Value.Trim() = "" Then
                            status = status + " NA"
                        Else
                            status = status + " " + m.Groups("mobileno").Value.Trim()
                        End If
                        If m.Groups("amt").Value.Trim() = "" Then
                            status = status + " NA"
                        Else
                            status = status + " " + m.Groups("amt").Value.Trim()
                        End If
                        If m.Groups("bal").Value.Trim() = "" Then
                            status = status + " NA"
                        Else
                            status = status + " " + m.Groups("bal").Value.Trim()
                        End If
                        If m.Groups("txid").Value.Trim() = "" Then
                            status = status + " NA"
                        Else
                            status = status + " " + m.Groups("txid").Value.Trim()
                        End If
                        Return status
                    End If
                Next
            Else
                ' Single-template case: the same conversion and matching as the loop above,
                ' applied to the whole success grammar.
                Dim strVariable As String = Trim(StrGrammerSuc.Replace(",", " ").Replace("(", " ").Replace(")", " ")).Replace("*", " ")
                Dim strRegex As String = strVariable.Replace("<mobileno>", "(?<mobileno>\d+)").Replace("<amt>", "(?<amt>\d+)").Replace("<bal>", "(?<bal>\d+)").Replace("<txid>", "(?<txid>[A-Za-z0-9\-\.]+)").Replace("<anytext>", "(.*)").Replace("<name>", "(?<name>[a-zA-Z\s\.\,]+)").Replace("<txidalpha>", "(?<txidalpha>[A-Za-z0-9\-]+)").Replace("<anytextalpha>", "(?<anytextalpha>[A-Za-z0-9\,\.\-]+)").Replace("<optxid>", "(?<optxid>[A-Za-z0-9\-]+)")
                grammerMsg = Trim(grammerMsg.Replace(",", " ").Replace("(", " ").Replace(")", " ")).Replace("*", " ")
                Dim regex As New System.Text.RegularExpressions.Regex(strRegex, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Dim m As System.Text.RegularExpressions.Match = regex.Match(grammerMsg)
                If (m.Success) Then
                    status = "Success"
                    If m.Groups("name").Value.Replace(" ", "").Trim() = "" Then
                        status = status + " NA"
                    Else
                        status = status + " " + m.Groups("name").Value.Trim()
                    End If
                    If m.Groups("mobileno").Value.Trim() = "" Then
                        status = status + " NA"
                    Else
                        status = status + " " + m.Groups("mobileno").Value.Trim()
                    End If
                    If m.Groups("amt").Value.Trim() = "" Then
                        status = status + " NA"
                    Else
                        status = status + " " + m.Groups("amt").Value.Trim()
                    End If
                    If m.Groups("bal").Value.Trim() = "" Then
                        status = status + " NA"
                    Else
                        status = status + " " + m.Groups("bal").Value.Trim()
                    End If
                    If m.Groups("txid").Value.Trim() = "" Then
                        status = status + " NA"
                    Else
                        status = status + " " + m.Groups("txid").Value.Trim()
                    End If
                    Return status
                End If
            End If
        End If
        ' Reached only when no success template matched, so a message that fits both grammars
        ' reports "Success".
        If (StrGrammerFail <> "") Then
            If (StrGrammerFail.Contains("|")) Then
                For Each strGram In (StrGrammerFail.Split("|"))
                    Dim strVariable As String = Trim(strGram.Replace(",", " ").Replace("(", " ").Replace(")", " ")).Replace("*", " ")
                    Dim strRegex As String = strVariable.Replace("<mobileno>", "(?<mobileno>\d+)").Replace("<amt>", "(?<amt>\d+)").Replace("<bal>", "(?<bal>\d+)").Replace("<txid>", "(?<txid>[A-Za-z0-9\-\.]+)").Replace("<anytext>", "(.*)").Replace("<name>", "(?<name>[a-zA-Z\s\.\,]+)").Replace("<txidalpha>", "(?<txidalpha>[A-Za-z0-9\-]+)").Replace("<anytextalpha>", "(?<anytextalpha>[A-Za-z0-9\,\.\-]+)").Replace("<optxid>", "(?<optxid>[A-Za-z0-9\-]+)")
                    grammerMsg = Trim(grammerMsg.Replace(",", " ").Replace("(", " ").Replace(")", " ")).Replace("*", " ")
                    Dim regex As New System.Text.RegularExpressions.Regex(strRegex, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                    Dim m As System.Text.RegularExpressions.Match = regex.Match(grammerMsg)
                    If (m.Success) Then
                        status = "Fail"
                        If m.Groups("name").Value.Replace(" ", "").Trim() = "" Then
                            status = status + " NA"
                        Else
                            status = status + " " + m.Groups("name").Value.Trim()
                        End If
                        If m.Groups("mobileno").Value.Trim() = "" Then
                            status = status + " NA"
                        Else
                            status = status + " " + m.Groups("mobileno").Value.Trim()
                        End If
                        If m.Groups("amt").Value.Trim() = "" Then
                            status = status + " NA"
                        Else
                            status = status + " " + m.Groups("amt").Value.Trim()
                        End If
                        If m.Groups("bal").Value.Trim() = "" Then
                            status = status + " NA"
                        Else
                            status = status + " " + m.Groups("bal").Value.Trim()
                        End If
                        If m.Groups("txid").Value.Trim() = "" Then
                            status = status + " NA"
                        Else
                            status = status + " " + m.Groups("txid").Value.Trim()
                        End If
                        Return status
                    End If
                Next
            Else
                ' Single-template case for the fail grammar, built and matched the same way as its
                ' success counterpart.
                Dim strVariable As String = Trim(StrGrammerFail.Replace(",", " ").Replace("(", " ").Replace(")", " ")).Replace("*", " ")
                Dim strRegex As String = strVariable.Replace("<mobileno>", "(?<mobileno>\d+)").Replace("<amt>", "(?<amt>\d+)").Replace("<bal>", "(?<bal>\d+)").Replace("<txid>", "(?<txid>[A-Za-z0-9\-\.]+)").Replace("<anytext>", "(.*)").Replace("<name>", "(?<name>[a-zA-Z\s\.\,]+)").Replace("<txidalpha>", "(?<txidalpha>[A-Za-z0-9\-]+)").Replace("<anytextalpha>", "(?<anytextalpha>[A-Za-z0-9\,\.\-]+)").Replace("<optxid>", "(?<optxid>[A-Za-z0-9\-]+)")
                grammerMsg = Trim(grammerMsg.Replace(",", " ").Replace("(", " ").Replace(")", " ")).Replace("*", " ")
                Dim regex As New System.Text.RegularExpressions.Regex(strRegex, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Dim m As System.Text.RegularExpressions.Match = regex.Match(grammerMsg)
                If (m.Success) Then
                    status = "Fail"
                    If m.Groups("name").Value.Replace(" ", "").Trim() = "" Then
                        status = status + " NA"
                    Else
                        status = status + " " + m.Groups("name").Value.Trim()
                    End If
                    If m.Groups("mobileno").Value.Trim() = "" Then
                        status = status + " NA"
                    Else
                        status = status + " " + m.Groups("mobileno").Value.Trim()
                    End If
                    If m.Groups("amt").Value.Trim() = "" Then
                        status = status + " NA"
                    Else
                        status = status + " " + m.Groups("amt").Value.Trim()
                    End If
                    If m.Groups("bal").Value.Trim() = "" Then
                        status = status + " NA"
                    Else
                        status = status + " " + m.Groups("bal").Value.Trim()
                    End If
                    If m.Groups("txid").Value.Trim() = "" Then
                        status = status + " NA"
                    Else
                        status = status + " " + m.Groups("txid").Value.Trim()
                    End If
                    Return status
                End If
            End If
        End If
        ' Returns "" when neither grammar is set or nothing matched.
        Return status
    End Function

    
End Module
