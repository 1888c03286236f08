Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Data.SqlServerCe
Imports System.Net
Imports System.Net.Mail
Imports System.Management

''' <summary>
''' Shared helpers and global state for a Windows Forms desktop app that keeps its data in a SQL
''' Server Compact file. The helpers cover record-id generation, key-press and address validation,
''' version checks, mail sending, error logging, and licence-key checks built from a machine-derived
''' string. Uploads of registration, error and purchase details go over FTP. The module fields are
''' shared state that the methods read and write. For example, CheckKey reads mid, getbody fills
''' body and machineid before sendUserInfo uploads the file, and Updater sets version, uversion,
''' downuri, size and ksize for its caller. The shared connection con is opened and closed inside
''' autogen.
''' </summary>
Module RealEstate
    ''' <summary>
    ''' Connection string for the SQL Server Compact database file. con below is built from it when
    ''' the module initialises, so changing cs later does not change con.
    ''' </summary>
    Public cs As String = "Data Source=REMS.sdf; LCID=1033; Password=<database-password>; Encrypt = TRUE;"
    ''' <summary>
    ''' The single main MDI form instance. IsOpen and exitIsOpen inspect its MdiChildren, and
    ''' SendMail falls back to its alternateEmail method.
    ''' </summary>
    Public m As New RealEstate_Main
    Public pfCommonFile As String = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonProgramFiles)
    Public strEmailFilePath As String = Application.StartupPath + "\Company\email.ini"
    ''' <summary>
    ''' Shared connection: autogen opens it only if it is closed and closes it again after a
    ''' successful query.
    ''' </summary>
    Public con As New SqlCeConnection(cs)
    Public ds As New DataSet
    Public cmd As SqlCeCommand
    ''' <summary>
    ''' autogen overwrites sql each call. CheckKey derives the serial from mid. getcpuid fills
    ''' cpuid, Updater fills uversion and downuri, and sendUserInfo writes its sent flag into the
    ''' ini file named by strfilepath.
    ''' </summary>
    Public sql, uversion, mid, actkey, cpuid, installdir, strfilepath, replyMessage, send, username, utype, downuri, compname, compadd, compmob, complicense, compweb, compemail, compfax, comid As String
    ''' <summary>
    ''' testMailSent is the outcome flag set by SendTestMail.
    ''' </summary>
    Public updateavail, exitflag, compflag, restart, testMailSent, registered As Boolean
    ''' <summary>
    ''' Updater stores the four-digit remote version number in version and the installer size in
    ''' whole kilobytes in ksize.
    ''' </summary>
    Public version, ksize, a, sent As Integer
    Public client As New System.Net.WebClient
    ''' <summary>
    ''' Installer size in bytes, taken from the download's Content-Length by Updater.
    ''' </summary>
    Public size As Double
    Public compblob As Byte()
    Public insdate As Date
    ''' <summary>
    ''' getbody reads the three registered* fields and insdate, then stores the assembled text in
    ''' body.
    ''' </summary>
    Public registeredname, registeredemail, registeredcountry, body As String
    ''' <summary>
    ''' Filled from the registry by getbody, sendErrorReport and the two-argument SendPurchaseReq,
    ''' and used to name the uploaded files.
    ''' </summary>
    Private machineid As String

    'Function for autogeneration
    Public Function autogen(ByVal id As String, ByVal table As String, ByVal n As Integer) As Integer
        ' Returns the next free numeric suffix for a prefixed id column. n is the prefix length,
        ' so the number is read from position n+1 for up to 10 characters, cast to int and
        ' maximised across the table. Both id and table are pasted into the SQL text, so they must
        ' be column and table names, not user data.
        Dim largest As String
        Dim last As Integer
        Try
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            'Finding the last autogen id
            sql = "SELECT max(CAST(SUBSTRING(" & id & ", @start, 10) AS int)) FROM " & table
            cmd = New SqlCeCommand(sql, con)
            'the number follows the n characters of the id's prefix
            cmd.Parameters.AddWithValue("@start", n + 1)
            ' On an empty table MAX gives DBNull, whose ToString is "", so the result is 1. With n
            ' = 1 and ids "P001" and "P017", the substrings give 1 and 17, so largest is "17" and
            ' 18 is returned.
            largest = cmd.ExecuteScalar.ToString()
            If largest <> "" Then
                'If largest <> "" then store value of id in last
                last = largest
            Else
                last = 0
            End If
            cmd.Dispose()
            con.Close()
            Return last + 1
        Catch ex As Exception
            MessageBox.Show("Error : " & ex.Message, "Autogen error")
            ' 0 comes back only from this error path, after the message is shown.
            Return 0
        End Try
    End Function

    'validation function for checking email addresses
    Public Function EmailAddressCheck(ByVal emailAddress As String) As Boolean
        Dim pattern As String = "^[a-zA-Z][\w\.-]*[a-zA-Z0-9]@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]$"
        Dim emailAddressMatch As Match

        emailAddressMatch = Regex.Match(emailAddress, pattern)
        If emailAddressMatch.Success Then
            EmailAddressCheck = True
        Else
            EmailAddressCheck = False
        End If
    End Function

    'validation function for checking codes for characters
    Public Function validcharkey(ByVal keycode As String) As Boolean
        'allow characters, space and backspace
        If (keycode >= 65 And keycode <= 90 Or keycode >= 97 And keycode <= 122 Or keycode = 46 Or keycode = 8 Or keycode = 32) Then
            ' Codes in the allowed set give False and all others give True, so the result reads as
            ' "reject this key". The allowed set is A–Z (65–90), a–z (97–122), period (46),
            ' backspace (8) and space (32). The String argument is converted to a number for each
            ' comparison, so "97" counts as allowed.
            validcharkey = False
        Else
            validcharkey = True
        End If
    End Function

    'validation function for checking codes for numbers
    Public Function validnumkey(ByVal kcode As String) As Boolean
        'Allow only numbers and backspace
        If (kcode >= 48 And kcode <= 57 Or kcode = 8) Then
            ' Only digits 0–9 (48–57) and backspace give False. Anything else, such as "65", gives
            ' True.
            validnumkey = False
        Else
            validnumkey = True
        End If
    End Function

    'validation function for checking codes for special characters
    Public Function validscharkey(ByVal keycode As String) As Boolean
        ' Unlike the other key checks, True here means the code is one of the listed punctuation
        ' characters, and everything else gives False.
        If (keycode = 33 Or keycode = 37 Or keycode = 36 Or keycode = 64 Or keycode = 94 Or keycode = 40 Or keycode = 41 Or keycode = 42 Or keycode = 95 Or keycode = 43 Or keycode = 124 Or keycode = 92 Or keycode = 60 Or keycode = 61 Or keycode = 62 Or keycode = 63 Or keycode = 35 Or keycode = 38 Or keycode = 45 Or keycode = 44 Or keycode = 46 Or keycode = 47 Or keycode = 59 Or keycode = 39 Or keycode = 58 Or keycode = 34 Or keycode = 123 Or keycode = 125 Or keycode = 91 Or keycode = 93) Then
            'allow special characters
            validscharkey = True
        Else
            validscharkey = False
        End If
    End Function

    'validation function for checking codes for characters and numbers
    Public Function validnumcharkey(ByVal keycode As String) As Boolean
        ' Letters, all ten digits (48 plus 49–57), space and backspace give False. Other codes
        ' give True.
        If (keycode >= 65 And keycode <= 90 Or keycode >= 97 And keycode <= 122 Or keycode >= 49 And keycode <= 57 Or keycode = 48 Or keycode = 32 Or keycode = 8) Then
            'allow numbers, characters, space and backspace
            validnumcharkey = False
        Else
            validnumcharkey = True
        End If
    End Function

    ''' <summary>
    ''' Same sense as validnumcharkey, but space (32) is not in the allowed set, so it returns True
    ''' for a space.
    ''' </summary>
    Public Function validunamekey(ByVal keycode As String) As Boolean
        If (keycode >= 65 And keycode <= 90 Or keycode >= 97 And keycode <= 122 Or keycode >= 48 And keycode <= 57 Or keycode = 8) Then
            'allow numbers, characters and backspace
            validunamekey = False
        Else
            validunamekey = True
        End If
    End Function

    Public Function validwebaddress(ByVal webaddress As String) As Boolean
        Dim patt As String = "((mailto\:|(news|(ht|f)tp(s?))\://){1}\S+)"
        Dim webAddressMatch As Match = Regex.Match(webaddress, patt)
        If webAddressMatch.Success Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Downloads the remote version text and compares it with the running product version. When the
    ''' remote one is higher, it queries the installer to learn its size, and returns True. Any
    ''' other outcome returns False.
    ''' </summary>
    Public Function Updater() As Boolean
        Dim versionuri As String = "http://downloads.example/REMS/updates/version.txt"
        downuri = "http://downloads.example/REMS/updates/REMS Setup.msi"
        Try
            Dim rb As Integer
            Dim total As Integer
            Dim request As HttpWebRequest = HttpWebRequest.Create(versionuri)
            Dim respon As HttpWebResponse = request.GetResponse()
            Dim save As Stream = respon.GetResponseStream
            ' The array holds 100001 bytes. The loop reads until the stream ends or the buffer is
            ' full, and total counts the bytes actually received.
            Dim databytes As Byte() = New Byte(100000) {}
            Dim bytesToRead As Integer = databytes.Length
            total = 0
            While bytesToRead > 0
                rb = save.Read(databytes, total, bytesToRead)
                If rb = 0 Then
                    Exit While
                End If
                total += rb
                bytesToRead -= rb
            End While
            ' The text is saved as version.txt in the current directory and read back from there.
            Dim filewrite As New FileStream("version.txt", FileMode.OpenOrCreate, FileAccess.Write)
            filewrite.Write(databytes, 0, total)
            save.Close()
            filewrite.Close()
            Dim read As New StreamReader("version.txt")
            version = read.ReadToEnd.Replace(".", "").Substring(0, 4)
            read.Close()
            If version > CInt(Application.ProductVersion.Replace(".", "")) Then
                request = HttpWebRequest.Create(downuri)
                respon = request.GetResponse()
                uversion = CStr(version).Insert(1, ".").Insert(3, ".").Insert(5, ".")
                size = respon.ContentLength
                respon.Close()
                ' The bytes are divided by 1024, and the result is rounded when stored in the
                ' Integer ksize.
                ksize = size / 1024
                Return True
            Else
                Return False
            End If
        Catch ex1 As InvalidCastException
            ' Non-numeric version text fails the Integer conversion and ends here silently. Other
            ' failures show a message first.
            Return False
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString(), "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True when a fixed public site's home page gives any successful response. Every
    ''' exception, including WebException for HTTP error statuses and DNS failure, means False.
    ''' </summary>
    Public Function IsConnectionAvailable() As Boolean
        Dim uriAddress As Uri = New Uri("http://www.google.com/")
        Dim webReq As WebRequest = WebRequest.Create(uriAddress)
        Try
            Dim webResp As WebResponse = webReq.GetResponse()
            webResp.Close()
            Return True
        Catch ex As Exception
            Return False
        Finally
            webReq = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds one SMTP message and sends it only after the connectivity probe succeeds. It reports
    ''' the result with message boxes and never returns a status to the caller.
    ''' </summary>
    Public Sub SendMail(ByVal From As String, ByVal [To] As String, ByVal Subject As String, ByVal Body As String, ByVal MailServer As String, Optional ByVal IsBodyHtml As Boolean = True, Optional ByVal MailPort As Integer = 25, Optional ByVal Attachments As String = Nothing, Optional ByVal AuthUsername As String = Nothing, Optional ByVal AuthPassword As String = Nothing)
        Try

            Dim smtp As New SmtpClient(MailServer, MailPort)
            Dim msg As New MailMessage(From, [To], Subject, Body)
            msg.IsBodyHtml = IsBodyHtml

            ' Credentials are applied, and SSL is switched on, only when both the user name and
            ' the password are supplied. Otherwise the client keeps its default settings.
            If AuthUsername IsNot Nothing AndAlso AuthPassword IsNot Nothing Then
                smtp.UseDefaultCredentials = False
                smtp.EnableSsl = True
                smtp.Credentials = New Net.NetworkCredential(AuthUsername, AuthPassword)
            End If

            If Attachments IsNot Nothing Then
                ' Attachments is a single file path, not a list.
                msg.Attachments.Add(New Attachment(Attachments))
            End If

            If IsConnectionAvailable() = True Then
                Try
                    smtp.Send(msg)
                Catch ex As SmtpException
                    ' An SMTP failure is handed to the main form's alternateEmail with
                    ' "ErrorReport". Other exceptions are rethrown to the outer handler, which
                    ' shows their message.
                    m.alternateEmail("ErrorReport")
                Catch ex As Exception
                    Throw
                End Try
                ' This message also appears after the alternate path taken on an SmtpException.
                MessageBox.Show("Error report sent", "REMS", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Disposing the attachments releases the attached file's handle.
                msg.Attachments.Dispose()
            Else
                MessageBox.Show("Please check your internet connection", "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString(), "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Appends one entry, made of title, message, stack trace, local timestamp and a separator
    ''' line, to errlog.txt in an Errors folder under the startup path. The folder is created first
    ''' if needed.
    ''' </summary>
    Public Sub WriteToErrorLog(ByVal msg As String, ByVal stkTrace As String, ByVal title As String)
        If Not Directory.Exists(Application.StartupPath & "\Errors\") Then
            Directory.CreateDirectory(Application.StartupPath & "\Errors\")
        End If
        Try
            ' This first pass only makes sure the file exists. It opens it with OpenOrCreate and
            ' closes it without writing, so the append below always has a file to open.
            Dim stream As New FileStream(Application.StartupPath & "\Errors\errlog.txt", FileMode.OpenOrCreate, FileAccess.ReadWrite, FileShare.ReadWrite)
            Dim writer As New StreamWriter(stream)
            writer.Close()
            stream.Close()
        Catch exc As Exception
            MessageBox.Show("Error" & exc.Message.ToString)
        End Try

        Try
            ' Append mode keeps earlier entries, and FileShare.ReadWrite lets other readers or
            ' writers keep the file open meanwhile.
            Dim stream As New FileStream(Application.StartupPath & "\Errors\errlog.txt", FileMode.Append, FileAccess.Write, FileShare.ReadWrite)
            Dim writer As New StreamWriter(stream)
            writer.Write("Title: " & title & vbNewLine)
            writer.Write("Message: " & msg & vbNewLine)
            writer.Write("StackTrace: " & stkTrace & vbNewLine)
            writer.Write("Date/Time: " & DateTime.Now.ToString() & vbNewLine)
            writer.Write("===========================================================================================" & vbNewLine)
            writer.Close()
            stream.Close()
        Catch exc As Exception
            MessageBox.Show("Error" & exc.Message.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Matches on the form's Name, not the instance, so any open child with the same Name counts as
    ''' open.
    ''' </summary>
    Public Function IsOpen(nameForm As Form) As Boolean
        Dim child As Form
        For Each child In m.MdiChildren
            If child.Name.Equals(nameForm.Name) Then
                Return True
            End If
        Next

        Return False
    End Function

    Public Function exitIsOpen() As Boolean
        Dim openChildren As Integer

        ' True when at least one MDI child of the main form is open.
        openChildren = m.MdiChildren.GetLength(0)
        If openChildren > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    'Getserial algorithm
    Public Function getserial(ByVal mid As String) As Long
        ' Folds a string into a weighted total. For each character, t becomes 2t plus its value
        ' times 2i, where i is its 1-based position. Digits are worth their face value, and
        ' letters are worth A=10 through Z=35 regardless of case.
        Dim i As Integer
        Dim t As Long = 0
        i = 1
        If mid Is Nothing Then
        Else
            'loop through characters in the source string
            For Each c As Char In mid
                'if the character is a digit then convert it to 
                'the integer it represents and add it to the total
                If Char.IsDigit(c) = True Then
                    ' For "A1": 'A' at i=1 gives t = 0 + 0 + 10×2 = 20, then '1' at i=2 gives t =
                    ' 20 + 20 + 1×4 = 44.
                    t += t + (Integer.Parse(c) * (i * 2))
                    'if the character is a letter
                ElseIf Char.IsLetter(c) = True Then
                    'map the uppercase letter to a value, A=10, B=11, etc,
                    'then add it to the total
                    If c.ToString.ToUpper = "A" Then
                        ' A letter outside A–Z, for which Char.IsLetter is also true, matches no
                        ' branch and leaves t unchanged.
                        t += t + (10 * (i * 2))
                    ElseIf c.ToString.ToUpper = "B" Then
                        t += t + (11 * (i * 2))
                    ElseIf c.ToString.ToUpper = "C" Then
                        t += t + (12 * (i * 2))
                    ElseIf c.ToString.ToUpper = "D" Then
                        t += t + (13 * (i * 2))
                    ElseIf c.ToString.ToUpper = "E" Then
                        t += t + (14 * (i * 2))
                    ElseIf c.ToString.ToUpper = "F" Then
                        t += t + (15 * (i * 2))
                    ElseIf c.ToString.ToUpper = "G" Then
                        t += t + (16 * (i * 2))
                    ElseIf c.ToString.ToUpper = "H" Then
                        t += t + (17 * (i * 2))
                    ElseIf c.ToString.ToUpper = "I" Then
                        t += t + (18 * (i * 2))
                    ElseIf c.ToString.ToUpper = "J" Then
                        t += t + (19 * (i * 2))
                    ElseIf c.ToString.ToUpper = "K" Then
                        t += t + (20 * (i * 2))
                    ElseIf c.ToString.ToUpper = "L" Then
                        t += t + (21 * (i * 2))
                    ElseIf c.ToString.ToUpper = "M" Then
                        t += t + (22 * (i * 2))
                    ElseIf c.ToString.ToUpper = "N" Then
                        t += t + (23 * (i * 2))
                    ElseIf c.ToString.ToUpper = "O" Then
                        t += t + (24 * (i * 2))
                    ElseIf c.ToString.ToUpper = "P" Then
                        t += t + (25 * (i * 2))
                    ElseIf c.ToString.ToUpper = "Q" Then
                        t += t + (26 * (i * 2))
                    ElseIf c.ToString.ToUpper = "R" Then
                        t += t + (27 * (i * 2))
                    ElseIf c.ToString.ToUpper = "S" Then
                        t += t + (28 * (i * 2))
                    ElseIf c.ToString.ToUpper = "T" Then
                        t += t + (29 * (i * 2))
                    ElseIf c.ToString.ToUpper = "U" Then
                        t += t + (30 * (i * 2))
                    ElseIf c.ToString.ToUpper = "V" Then
                        t += t + (31 * (i * 2))
                    ElseIf c.ToString.ToUpper = "W" Then
                        t += t + (32 * (i * 2))
                    ElseIf c.ToString.ToUpper = "X" Then
                        t += t + (33 * (i * 2))
                    ElseIf c.ToString.ToUpper = "Y" Then
                        t += t + (34 * (i * 2))
                    ElseIf c.ToString.ToUpper = "Z" Then
                        t += t + (35 * (i * 2))
                    End If
                End If
                ' The position advances for every character, even ones that add nothing, so
                ' punctuation still shifts the weights of later characters.
                i += 1
            Next

            Return t
        End If
        ' A Nothing input skips the loop and returns 0.
        Return t
    End Function

    Public Function CheckKey(ByVal key As String) As Boolean
        ' Dashes are removed before the numeric parse, so "31-80" and "3180" are the same key. Any
        ' other non-digit makes CLng throw, and the method returns False.
        Dim skey2 As String = key.Replace("-", "")
        Dim key1 As Long
        Dim t As Long
        Try
            key1 = CLng(skey2)
            Dim serial As Long
            ' Uses the module-level mid, so mid must be set before CheckKey is called.
            serial = getserial(mid)
            ' The expression uses Double division, and the sum is rounded into the Long t. With
            ' serial 44: 1936 + 1.2045 + 1243 = 3180.2045, so t = 3180. A serial of 0 gives 53/0 =
            ' Infinity, the conversion throws, and the method returns False.
            t = serial * serial + 53 / serial + 113 * (serial / 4)
            If t = key1 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Queries WMI for physical disks and returns the last non-empty SerialNumber found. It returns
    ''' "" when there is none or when the query fails.
    ''' </summary>
    Public Function driveser() As String
        Dim ser As String = ""
        Try
            Dim objWMIService As New Management.ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_DiskDrive")
            For Each drive As Management.ManagementObject In objWMIService.Get()
                ' A missing SerialNumber is Nothing, which VB treats as equal to "", so such
                ' drives are skipped.
                If (drive("SerialNumber") <> "") Then
                    ser = drive("SerialNumber")
                End If
                Debug.Print(drive("Model") + ":" + ser)

            Next
        Catch ex As Exception
            MessageBox.Show("An error occurred while querying for WMI data: " + ex.Message)
        End Try
        driveser = ser
    End Function

    Public Sub getcpuid()
        'for unique cpu id
        Dim strReturn As String = ""
        Dim oMOSC As Management.ManagementObjectSearcher
        Dim oMo As Management.ManagementObject
        Try
            ' If several processors are enumerated, the ProcessorId of the last one is stored in
            ' cpuid. Only ManagementException is caught here.
            oMOSC = New Management.ManagementObjectSearcher("Root\CIMV2", "SELECT * FROM Win32_Processor")
            For Each oMo In oMOSC.Get
                strReturn = (oMo("ProcessorId"))
            Next
            cpuid = strReturn.ToString
        Catch ex As Management.ManagementException
            MessageBox.Show("An error occurred while querying for WMI data:" + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Unicode declarations of the Win32 private-profile functions, which read and write
    ''' section/key/value pairs in ini files.
    ''' </summary>
    Private Declare Unicode Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringW" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    Private Declare Unicode Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringW" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    Public Sub writeIni(ByVal iniFileName As String, ByVal Section As String, ByVal ParamName As String, ByVal ParamVal As String)
        Dim iRet As Integer
        ' The API's success result is ignored, so a failed write is not reported.
        iRet = WritePrivateProfileString(Section, ParamName, ParamVal, iniFileName)
    End Sub

    Public Function ReadIni(ByVal IniFileName As String, ByVal Section As String, ByVal ParamName As String, ByVal ParamDefault As String) As String
        Dim iLen As Long, strTemp As String
        Dim iRet As Long
        ' The 1024-space string is the buffer the API fills, and longer values are cut to fit.
        strTemp = Space(1024)
        iLen = Len(strTemp)
        iRet = GetPrivateProfileString(Section, ParamName, ParamDefault, strTemp, iLen, IniFileName)
        ' The API returns the number of characters copied, so only that prefix is kept. A missing
        ' key yields ParamDefault.
        ReadIni = Left$(strTemp, iRet)

    End Function

    Public Sub getbody()
        ' A missing value yields "", and a missing registry key yields Nothing. Either way the
        ' machine id becomes part of the file name below.
        machineid = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\LanneRen\REMS\rtier", "MachineID", "")
        Dim idate As String = CStr(insdate)
        body = "Name: " & registeredname & vbNewLine & "Email ID: " & registeredemail & vbNewLine & "Country: " & registeredcountry & vbNewLine & "Machine ID: " & machineid & vbNewLine & "Date: " & idate & ""
        Try
            Dim ar As Byte()
            ' Writes the registration text to "<machineid>.txt" in the current directory.
            ' FileMode.Create replaces any earlier copy, which sendUserInfo then uploads.
            Dim stream As New FileStream(machineid + ".txt", FileMode.Create)
            ' ASCII encoding turns any non-ASCII character in the name or country into '?'.
            ar = System.Text.Encoding.ASCII.GetBytes(body)
            stream.Write(ar, 0, ar.Length)
            stream.Close()
            stream.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Same message building as SendMail, but it reports the outcome through testMailSent instead
    ''' of a success box. Any exception, including SmtpException, goes straight to the outer
    ''' handler.
    ''' </summary>
    Public Sub SendTestMail(ByVal From As String, ByVal [To] As String, ByVal Subject As String, ByVal Body As String, ByVal MailServer As String, Optional ByVal IsBodyHtml As Boolean = True, Optional ByVal MailPort As Integer = 25, Optional ByVal Attachments As String = Nothing, Optional ByVal AuthUsername As String = Nothing, Optional ByVal AuthPassword As String = Nothing)
        Try

            Dim smtp As New SmtpClient(MailServer, MailPort)
            Dim msg As New MailMessage(From, [To], Subject, Body)
            msg.IsBodyHtml = IsBodyHtml

            If AuthUsername IsNot Nothing AndAlso AuthPassword IsNot Nothing Then
                smtp.UseDefaultCredentials = False
                smtp.EnableSsl = True
                smtp.Credentials = New Net.NetworkCredential(AuthUsername, AuthPassword)
            End If

            If Attachments IsNot Nothing Then
                msg.Attachments.Add(New Attachment(Attachments))
            End If

            If IsConnectionAvailable() = True Then
                smtp.Send(msg)
                testMailSent = True
                msg.Attachments.Dispose()
            Else
                MessageBox.Show("Please check your internet connection", "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
                testMailSent = False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString(), "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
            testMailSent = False
            ' Only this failure path hides the setup form's progress bar. The no-connection branch
            ' leaves it as it is.
            emailSetup.ProgressBar1.Hide()

        Finally


        End Try
    End Sub

    ''' <summary>
    ''' Sends with no success message. Send errors are rethrown to the outer handler, which shows
    ''' them.
    ''' </summary>
    Public Sub SendAlternateMail(ByVal From As String, ByVal [To] As String, ByVal Subject As String, ByVal Body As String, ByVal MailServer As String, Optional ByVal IsBodyHtml As Boolean = True, Optional ByVal MailPort As Integer = 25, Optional ByVal Attachments As String = Nothing, Optional ByVal AuthUsername As String = Nothing, Optional ByVal AuthPassword As String = Nothing)
        Try
            Dim smtp As New SmtpClient(MailServer, MailPort)
            Dim msg As New MailMessage(From, [To], Subject, Body)
            msg.IsBodyHtml = IsBodyHtml

            If AuthUsername IsNot Nothing AndAlso AuthPassword IsNot Nothing Then
                smtp.UseDefaultCredentials = False
                smtp.EnableSsl = True
                smtp.Credentials = New Net.NetworkCredential(AuthUsername, AuthPassword)
            End If

            If Attachments IsNot Nothing Then
                msg.Attachments.Add(New Attachment(Attachments))
            End If

            If IsConnectionAvailable() = True Then
                Try
                    smtp.Send(msg)
                    msg.Attachments.Dispose()
                Catch ex As Exception
                    Throw
                End Try
            Else
                MessageBox.Show("Please check your internet connection", "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString(), "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try
    End Sub

    Public Sub SendUserMail(ByVal From As String, ByVal [To] As String, ByVal Subject As String, ByVal Body As String, ByVal MailServer As String, Optional ByVal IsBodyHtml As Boolean = True, Optional ByVal MailPort As Integer = 25, Optional ByVal Attachments As String = Nothing, Optional ByVal AuthUsername As String = Nothing, Optional ByVal AuthPassword As String = Nothing)
        Try

            Dim smtp As New SmtpClient(MailServer, MailPort)
            Dim msg As New MailMessage(From, [To], Subject, Body)
            msg.IsBodyHtml = IsBodyHtml

            If AuthUsername IsNot Nothing AndAlso AuthPassword IsNot Nothing Then
                smtp.UseDefaultCredentials = False
                smtp.EnableSsl = True
                smtp.Credentials = New Net.NetworkCredential(AuthUsername, AuthPassword)
            End If

            If Attachments IsNot Nothing Then
                msg.Attachments.Add(New Attachment(Attachments))
            End If

            If IsConnectionAvailable() = True Then
                Try
                    smtp.Send(msg)
                    MessageBox.Show("Email sent successfully", "REMS", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As SmtpException
                    MessageBox.Show("Error " + ex.Message.ToString(), "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Catch ex As Exception
                    MessageBox.Show("Error " + ex.Message.ToString(), "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                ' The attachment is released even when the send failed, because disposal follows
                ' the inner Try.
                msg.Attachments.Dispose()
            Else
                MessageBox.Show("Please check your internet connection", "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString(), "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' This overload sends over SMTP. The two-argument SendPurchaseReq below uploads over FTP
    ''' instead.
    ''' </summary>
    Public Sub SendPurchaseReq(ByVal From As String, ByVal [To] As String, ByVal Subject As String, ByVal Body As String, ByVal MailServer As String, Optional ByVal IsBodyHtml As Boolean = True, Optional ByVal MailPort As Integer = 25, Optional ByVal Attachments As String = Nothing, Optional ByVal AuthUsername As String = Nothing, Optional ByVal AuthPassword As String = Nothing)
        Try
            Dim smtp As New SmtpClient(MailServer, MailPort)
            Dim msg As New MailMessage(From, [To], Subject, Body)
            msg.IsBodyHtml = IsBodyHtml

            If AuthUsername IsNot Nothing AndAlso AuthPassword IsNot Nothing Then
                smtp.UseDefaultCredentials = False
                smtp.EnableSsl = True
                smtp.Credentials = New Net.NetworkCredential(AuthUsername, AuthPassword)
            End If

            If Attachments IsNot Nothing Then
                msg.Attachments.Add(New Attachment(Attachments))
            End If

            If IsConnectionAvailable() = True Then
                Try
                    smtp.Send(msg)
                    MessageBox.Show("Purchase request sent successfully", "REMS", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As SmtpException
                    MessageBox.Show("Error " + ex.Message.ToString(), "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Catch ex As Exception
                    MessageBox.Show("Error " + ex.Message.ToString(), "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                msg.Attachments.Dispose()
            Else
                MessageBox.Show("Please check your internet connection", "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString(), "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try
    End Sub

    Public Sub sendErrorReport()
        Try
            machineid = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\LanneRen\REMS\rtier", "MachineID", "")
            Dim ar As Byte()
            ' The log path is relative to the current directory, while WriteToErrorLog writes
            ' under the startup path. The two match only when those directories are the same.
            Dim file As New FileStream("Errors/errlog.txt", FileMode.Append, FileAccess.Write, FileShare.ReadWrite)
            Dim writer As New StreamWriter(file)
            writer.Write("***************Machine ID****************************" & vbNewLine)
            writer.Write(machineid)
            writer.Close()
            file.Close()
            Dim myFtp As FtpWebRequest
            ' Uploads the whole log to a file named after the machine id, so each report replaces
            ' that machine's earlier upload.
            myFtp = FtpWebRequest.Create("ftp://ftp.6te.net/Error/" + machineid + ".txt")
            myFtp.Credentials = New NetworkCredential("<ftp-user>", "<ftp-password>")
            myFtp.Method = WebRequestMethods.Ftp.UploadFile
            ar = System.IO.File.ReadAllBytes("Errors/errlog.txt")
            Dim stream As System.IO.Stream = myFtp.GetRequestStream()
            stream.Write(ar, 0, ar.Length)
            stream.Close()
            stream.Dispose()

            MessageBox.Show("Error report sent", "REMS", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString())
        End Try
    End Sub

    Public Sub sendUserInfo()
        Try
            ' getbody must run first, because it both sets machineid and writes the
            ' "<machineid>.txt" file read below.
            getbody()
            Dim ar As Byte()
            Dim myFtp As FtpWebRequest
            myFtp = FtpWebRequest.Create("ftp://ftp.6te.net/New User/" + machineid + ".txt")
            myFtp.Credentials = New NetworkCredential("<ftp-user>", "<ftp-password>")
            myFtp.Method = WebRequestMethods.Ftp.UploadFile
            ar = System.IO.File.ReadAllBytes(machineid + ".txt")
            Dim stream As System.IO.Stream = myFtp.GetRequestStream()
            stream.Write(ar, 0, ar.Length)
            stream.Close()
            stream.Dispose()
            ' The Send=True flag is written only after the upload finished without an exception.
            ' Every failure is swallowed silently and leaves the flag unset.
            writeIni(strfilepath, "UserInfo", "Send", "True")
        Catch ex As Exception

        End Try
    End Sub

    Public Sub SendPurchaseReq(ByVal emailid As String, ByVal remark As String)
        Try
            machineid = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\LanneRen\REMS\rtier", "MachineID", "")
            Dim ar As Byte()
            ' Each request is written fresh to purchase.txt, and FileMode.Create discards any
            ' leftover content.
            Dim file As New FileStream("purchase.txt", FileMode.Create, FileAccess.ReadWrite, FileShare.Delete)
            Dim writer As New StreamWriter(file)
            writer.Write("Email Id: " & emailid & vbNewLine)
            writer.Write("Remark: " & remark & vbNewLine)
            writer.Write("Machine ID: " & machineid & vbNewLine)
            writer.Close()
            file.Close()
            Dim myFtp As FtpWebRequest
            myFtp = FtpWebRequest.Create("ftp://ftp.6te.net/Purchase Req/purchase.txt")
            myFtp.Credentials = New NetworkCredential("<ftp-user>", "<ftp-password>")
            ' AppendFile adds this request to one shared remote file, so requests from all
            ' machines accumulate there.
            myFtp.Method = WebRequestMethods.Ftp.AppendFile
            ar = System.IO.File.ReadAllBytes("purchase.txt")
            Dim stream As System.IO.Stream = myFtp.GetRequestStream()
            stream.Write(ar, 0, ar.Length)
            stream.Close()
            stream.Dispose()
            MessageBox.Show("Purchase request sent you will be soon contacted by us on the given email address", "REMS", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString + vbNewLine + "Please mail us at sales@vendor.example to purchase.", "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The local file is removed whether or not the upload succeeded.
            File.Delete("purchase.txt")
        End Try
    End Sub

End Module
