' Provides the shared helpers for a WinForms program that keeps records in the Datawork and
' Resigned tables. These include format checks for phone numbers, e-mails and dd/MM/yyyy dates,
' and duplicate checks on code, e-mail and phone against both tables. It also reads digit strings
' aloud as Vietnamese money words, and has network helpers that take a date from a time server,
' find this machine's IPv4 address and drop unreachable peers from IP_Online. Every database call
' goes through the one module-level SQL object, and each query is preceded by its own AddParam
' calls. The update-time checks also read the module field TypeData to pick a table. Notice_Run
' styles incoming messages into the Chat window and the Notice pop-up. threadshow and threadstop
' share the lenh field to open and close a Loading dialog on its own thread.
Imports System.Globalization
Imports System.IO
Imports System.Management
Imports System.Net
Imports System.Net.Cache
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.Text
Imports System.Threading

Module ModuleLogin
    ''' <summary>
    ''' Single shared database helper used by every query in this module, so the AddParam calls and
    ''' the ExecQuery that consumes them must stay together with no other query in between.
    ''' </summary>
    Public SQL As New SQLControl
    Public Permisson As Boolean
    Public solandangnhap As Integer
    Public copyright As String = "RalreMex - Phát triển bởi DalreLix - 2021. Phiên bản 1.5"
    ''' <summary>
    ''' Compared with the sender in Notice_Run to decide whether a chat line is the local user's
    ''' own, which sets its alignment and colour.
    ''' </summary>
    Public Userlogin As String
    ''' <summary>
    ''' Selects the table for the own-record lookup in kiemtraemailupdate and kiemtrasdtupdate: 2
    ''' picks Resigned, while 1, 0 and any other value pick DataWork.
    ''' </summary>
    Public TypeData As Integer = 0
    Public LastHost As String = ""
    Public ImportType As Integer
    Public ExportType As Integer
    ''' <summary>
    ''' Each holds a Date or DBNull.Value, as set by Fixngay.
    ''' </summary>
    Public ngaysinh
    Public ngaycap
    Public ngaythuviec
    Public ngayhdld1
    Public ngayhdld2
    Public ngayhdld3
    Public ngayketthuc
    ''' <summary>
    ''' Holds the thread started by threadshow, so threadstop can close its Loading dialog and wait
    ''' for it to end.
    ''' </summary>
    Public lenh As Thread
    Public lenh2 As Thread
    ''' <summary>
    ''' Set by GetNISTTime to the local UTC clock just before the time server's reply is read.
    ''' </summary>
    Public LastSysTime As DateTime
    ''' <summary>
    ''' Compares each open form's class name with formname, ignoring case, and stops at the first
    ''' match. For example, "chat" matches an open form of type Chat.
    ''' </summary>
    Function IsLoadForm(ByVal formname As String) As Boolean
        Dim choice As Boolean = False
        Dim i As Integer = 0

        For i = 0 To Application.OpenForms.Count - 1
            If TypeName(Application.OpenForms(i)).ToUpper = formname.ToUpper Then
                choice = True
                Exit For
            End If
        Next

        Return choice
    End Function
    Function checkemail(ByVal emailAddress) As Boolean
        Return emailAddress Like "*@[A-Z,a-z,0-9]*.*[A-Z,a-z,0-9]"
    End Function
    ''' <summary>
    ''' Accepts a number only when the value of its first three characters is a listed prefix and
    ''' the text is at least ten characters long. Longer text is not rejected.
    ''' </summary>
    Public Function checksdt(ByVal sodienthoai As String) As Boolean
        Dim dauso As Double
        ' Val drops the leading zero, so "0987654321" gives 98, which is listed, and the result is
        ' True. Text without the zero, such as "987654321", gives 987 and fails even before the
        ' length check.
        dauso = Val(Microsoft.VisualBasic.Left(sodienthoai, 3))
        If dauso = 86 Or
            dauso = 96 Or
            dauso = 97 Or
            dauso = 98 Or
            dauso = 32 Or
            dauso = 33 Or
            dauso = 34 Or
            dauso = 35 Or
            dauso = 36 Or
            dauso = 37 Or
            dauso = 38 Or
            dauso = 39 Or
            dauso = 88 Or
            dauso = 91 Or
            dauso = 94 Or
            dauso = 82 Or
            dauso = 84 Or
            dauso = 85 Or
            dauso = 81 Or
            dauso = 82 Or
            dauso = 89 Or
            dauso = 90 Or
            dauso = 93 Or
            dauso = 70 Or
            dauso = 79 Or
            dauso = 77 Or
            dauso = 76 Or
            dauso = 78 Or
            dauso = 92 Or
            dauso = 56 Or
            dauso = 58 Or
            dauso = 99 Then '099
            checksdt = True
        Else
            checksdt = False
        End If
        ' Prefix 59 is accepted outside the list, with the same effect as being listed.
        If dauso = 59 Then
            checksdt = True
        End If
        ' The length rule runs last, so it overrides both prefix results. A nine-character number
        ' is always False.
        If Len(sodienthoai) < 10 Then
            checksdt = False
        End If
    End Function
    ''' <summary>
    ''' Runs only when exactly three forms are open (the count minus two equals one). It then
    ''' removes this machine's row from IP_Online, keyed by GetIPAddress, before ending the message
    ''' loop. With any other count it does nothing.
    ''' </summary>
    Public Sub checkclose()
        If Application.OpenForms.Count - 2 = 1 Then
            'dong login
            SQL.truyvan("Delete  From IP_Online where ip = '" & GetIPAddress() & "';", SQL.DBCon)
            Application.ExitThread()
        Else

        End If
    End Sub
    ''' <summary>
    ''' Decides from the open-form count whether closing now should end the program. Every path that
    ''' exits first deletes this machine's IP_Online row, so peers stop seeing it online.
    ''' </summary>
    Public Sub checkcloselv2()
        ' Two or three open forms always end the program.
        If Application.OpenForms.Count - 2 = 1 Or Application.OpenForms.Count - 2 = 0 Then
            'dong login
            SQL.truyvan("Delete  From IP_Online where ip = '" & GetIPAddress() & "';", SQL.DBCon)
            Application.ExitThread()
        Else
            ' With four open forms, the program ends only when the form pair Family and NewUser,
            ' or the pair Print and NewUser, both have window handles. Otherwise nothing happens.
            If Application.OpenForms.Count - 2 = 2 Then
                If Family.IsHandleCreated And NewUser.IsHandleCreated Then
                    SQL.truyvan("Delete  From IP_Online where ip = '" & GetIPAddress() & "';", SQL.DBCon)
                    Application.ExitThread()
                    Exit Sub
                End If
                If Print.IsHandleCreated And NewUser.IsHandleCreated Then
                    SQL.truyvan("Delete  From IP_Online where ip = '" & GetIPAddress() & "';", SQL.DBCon)
                    Application.ExitThread()
                    Exit Sub
                End If
                'dong login
            Else
                ' With five open forms, the same two pairs are checked, but only while Chat also
                ' has a handle.
                If Application.OpenForms.Count - 2 = 3 Then
                    If Chat.IsHandleCreated Then
                        If Family.IsHandleCreated And NewUser.IsHandleCreated Then
                            SQL.truyvan("Delete  From IP_Online where ip = '" & GetIPAddress() & "';", SQL.DBCon)
                            Application.ExitThread()
                            Exit Sub
                        End If
                        If Print.IsHandleCreated And NewUser.IsHandleCreated Then
                            SQL.truyvan("Delete  From IP_Online where ip = '" & GetIPAddress() & "';", SQL.DBCon)
                            Application.ExitThread()
                            Exit Sub
                        End If
                    End If
                End If
                ' Any count other than two, three or four open forms reaches this line and shows
                ' the count minus two in a message box.
                MsgBox(Application.OpenForms.Count - 2)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the WMI object path win32_logicaldisk.deviceid="C:" from the letter, with the colon
    ''' added here. It loads the instance and returns its VolumeSerialNumber property as text.
    ''' </summary>
    Public Function GetVolumeSerial(Optional ByVal strDriveLetter As String = "C") As String
        'Returns the serial number for
        'the drive that is passed in.
        'Pass in no drive letter,
        'and it uses drive C.
        'Examples of drive letters
        'include "A" "d" "Q:"
        Dim disk As ManagementObject
        disk = New ManagementObject(
                    String.Format("win32_logicaldisk.deviceid=""{0}:""",
                    strDriveLetter))
        ' Get() must run first so the WMI instance's properties are filled before the indexer
        ' reads one.
        disk.Get()
        Return disk("VolumeSerialNumber").ToString()
    End Function
    ''' <summary>
    ''' Reads the current date and time from the Date header of an HTTP response from a public web
    ''' server, instead of from the local clock. Returns DateTime.MinValue when the status is not
    ''' OK.
    ''' </summary>
    Public Function GetDateTime() As DateTime
        Dim result As DateTime = DateTime.MinValue

        Dim request As HttpWebRequest = DirectCast(WebRequest.Create("http://www.microsoft.com"), HttpWebRequest)
        request.Method = "GET"
        request.Accept = "text/html, application/xhtml+xml, */*"
        request.UserAgent = "Mozilla/5.0 (compatible; MSIE 10.0; Windows NT 6.1; Trident/6.0)"
        request.ContentType = "application/x-www-form-urlencoded"
        ' NoCacheNoStore forces a fresh request, so the Date header is not one stored by an
        ' earlier response.
        request.CachePolicy = New RequestCachePolicy(RequestCacheLevel.NoCacheNoStore)

        Dim response As HttpWebResponse = DirectCast(request.GetResponse(), HttpWebResponse)
        If response.StatusCode = HttpStatusCode.OK Then
            Dim dateHeader As String = response.Headers("date")
            ' The header has the fixed English layout "ddd, dd MMM yyyy HH:mm:ss GMT", so the
            ' invariant culture is needed for the day and month names. AssumeUniversal treats the
            ' value as UTC and returns it converted to local time.
            result = DateTime.ParseExact(dateHeader, "ddd, dd MMM yyyy HH:mm:ss 'GMT'", CultureInfo.InvariantCulture.DateTimeFormat, DateTimeStyles.AssumeUniversal)
        End If
        response.Close()

        Return result
    End Function
    ''' <summary>
    ''' Opens TCP port 13 (the daytime service) on host and reads until the server closes. It then
    ''' cuts two-digit fields at 1-based positions 8, 11, 14, 17, 20 and 23. These fit a reply that
    ''' starts with a newline, a five-digit day number and a space, followed by YY-MM-DD HH:MM:SS.
    ''' </summary>
    Public Function GetNISTTime(ByVal host As String) As DateTime

        Dim sResponse As String = ""
        'Connects to NIST and gets the time
        Try
            Dim tc As New TcpClient(host, 13)
            Dim ns As NetworkStream = tc.GetStream()
            Dim sr As New StreamReader(ns)
            ' Taken after the connection is open and before the reply is read.
            LastSysTime = DateTime.UtcNow
            sResponse = sr.ReadToEnd
            sr.Close()
        Catch ex As SocketException
            Return ex.Message
        Catch ex2 As Exception
            Return ex2.Message
        End Try

        'Dissects the date
        Dim nYear As Integer = Val(Mid$(sResponse.ToString, 8, 2))
        Dim nMonth As Integer = Val(Mid$(sResponse.ToString, 11, 2))
        Dim nDay As Integer = Val(Mid$(sResponse.ToString, 14, 2))
        Dim nHour As Integer = Val(Mid$(sResponse.ToString, 17, 2))
        Dim nMinute As Integer = Val(Mid$(sResponse.ToString, 20, 2))
        Dim nSecond As Integer = Val(Mid$(sResponse.ToString, 23, 2))
        Dim nNIST_UTCTime As Date

        'Returns the time
        nNIST_UTCTime = DateSerial(nYear + 2000, nMonth, nDay)
        ' Only year, month and day build the result, so it is midnight of the server's date. The
        ' two-digit year is placed in the 2000s.
        Return nNIST_UTCTime
    End Function
    ''' <summary>
    ''' Expday must be dd/MM/yyyy. The method returns True while the time server's date is on or
    ''' before that day. GetNISTTime runs before the On Error line, so its exceptions are not
    ''' suppressed.
    ''' </summary>
    Public Function Checkkey(ByVal Expday As String) As Boolean
        Dim NgayTime As DateTime = GetNISTTime("time.nist.gov")
        Dim EXPN As New DateTime
        Dim C_DATE As New DateTime
        ' From here on, errors are skipped. If Expday cannot be turned into a date, EXPN keeps its
        ' default value in year 1, the difference comes out negative, and the method returns
        ' False.
        On Error Resume Next
        Dim iCompare As Integer
        ' Day comes from characters 1–2, month from 4–5 and year from 7–10, so the separators
        ' themselves are never read.
        EXPN = DateSerial(Mid(Expday, 7, 4), Mid(Expday, 4, 2), Left(Expday, 2)) 'truyen vao ngay thang nam de so sanh
        C_DATE = DateSerial(NgayTime.Year, NgayTime.Month, NgayTime.Day) 'ngay bat dau
        ' DateDiff counts whole days from today to the expiry date. On the expiry day it gives 0
        ' and the method returns True; the next day it gives -1 and the method returns False.
        iCompare = DateDiff("d", C_DATE, EXPN) 'ngay sau so vs ngay truoc
        If iCompare < 0 Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Checks dd/MM/yyyy text: Val of characters 1–2 is the day, 4–5 the month, and the last four
    ''' the year. The month must be 1–12, and the day must be within that month's length. For
    ''' example, "31/04/2024" fails because April allows only 1–30.
    ''' </summary>
    Public Function checkdate(ByVal datecheck As String) As Boolean
        Dim ngay As Integer
        Dim thang As Integer
        Dim nam As Integer
        ngay = Val(Microsoft.VisualBasic.Left(datecheck, 2))
        thang = Val(Mid(datecheck, 4, 2))
        nam = Val(Microsoft.VisualBasic.Right(datecheck, 4))
        If thang > 0 And thang < 13 Then
            If thang = 1 Or thang = 3 Or thang = 5 Or thang = 7 Or thang = 8 Or thang = 10 Or thang = 12 Then
                If ngay < 32 And ngay > 0 Then
                    checkdate = True
                Else
                    checkdate = False
                End If
            ElseIf thang = 4 Or thang = 6 Or thang = 9 Or thang = 11 Then
                If ngay < 31 And ngay > 0 Then
                    checkdate = True
                Else
                    checkdate = False
                End If
            Else
                ' Gregorian leap rule: divisible by 400, or divisible by 4 but not by 100. Leap
                ' years allow February days 1–29 (ngay < 30) and other years 1–28. So "29/02/2024"
                ' passes, while "29/02/2023" and "29/02/1900" fail.
                If nam Mod 400 = 0 Or (nam Mod 4 = 0 And nam Mod 100 <> 0) Then

                    If ngay < 30 And ngay > 0 Then
                        checkdate = True
                    Else
                        checkdate = False
                    End If
                Else
                    If ngay < 29 And ngay > 0 Then
                        checkdate = True
                    Else
                        checkdate = False
                    End If
                End If
            End If
        Else
            checkdate = False
        End If
    End Function
    ''' <summary>
    ''' Uses the VB Dir function. A non-empty match means the file exists, so a wildcard pattern
    ''' returns True when any file matches.
    ''' </summary>
    Public Function FileExists(ByVal FilePath As String) As Boolean
        Dim sTemp As String = ""
        On Error Resume Next
        ' Any error raised by Dir, for example on a malformed path, is skipped and leaves sTemp
        ' empty, so the result is False. The next line restores normal error handling.
        sTemp = Dir(FilePath)
        On Error GoTo 0
        If sTemp = "" Then
            FileExists = False
        Else
            FileExists = True
        End If
    End Function
    ''' <summary>
    ''' FormD splits each accented letter into a base letter plus NonSpacingMark characters, and
    ''' those marks are dropped. đ and Đ are single letters that FormD does not split, so they are
    ''' mapped by hand. Example: "Đà Nẵng" becomes "Da Nang".
    ''' </summary>
    Public Function RemoveUnicode(ByVal s As String)
        'Chuyển thành chuẩn FormD
        Dim st As String = s.Normalize(Text.NormalizationForm.FormD)
        Dim result As New Text.StringBuilder()
        Dim sub_st As String = ""
        For i As Integer = 0 To st.Length - 1
            Dim category = Globalization.CharUnicodeInfo.GetUnicodeCategory(st(i))
            If category = Globalization.UnicodeCategory.NonSpacingMark Then
                'Bỏ đi dấu khi nó là NonSpacingMark
                Continue For
            Else
                If st(i) = "đ" Then
                    sub_st = "d"
                ElseIf st(i) = "Đ" Then
                    sub_st = "D"
                Else
                    sub_st = st(i)
                End If
                result.Append(sub_st)
            End If
        Next
        'Chuyển về lại dạng chuẩn D
        Return result.ToString().Normalize(Text.NormalizationForm.FormD)
    End Function
    ''' <summary>
    ''' The exact text "  /  /" (an empty date box with only its separators) becomes DBNull.Value,
    ''' so a query parameter stores a database null. Any other text goes through Convert.ToDateTime
    ''' with the current culture and throws if it is not a date.
    ''' </summary>
    Public Function FixDate(ByVal s As String)
        If s = "  /  /" Then
            Return DBNull.Value
        Else
            Return Convert.ToDateTime(s)
        End If
    End Function
    ''' <summary>
    ''' Copies the seven date boxes of NewUser into the module fields above, using the same
    ''' empty-box rule as FixDate. It must run before code that reads those fields. A bad date
    ''' throws part-way through, which leaves the earlier fields already updated.
    ''' </summary>
    Public Sub Fixngay()
        If NewUser.txt_ngaysinh.Text = "  /  /" Then
            ngaysinh = DBNull.Value
        Else
            ngaysinh = Convert.ToDateTime(NewUser.txt_ngaysinh.Text)
        End If

        If NewUser.txt_ngaycap.Text = "  /  /" Then
            ngaycap = DBNull.Value
        Else
            ngaycap = Convert.ToDateTime(NewUser.txt_ngaycap.Text)
        End If

        If NewUser.txt_ngaythuviec.Text = "  /  /" Then
            ngaythuviec = DBNull.Value
        Else
            ngaythuviec = Convert.ToDateTime(NewUser.txt_ngaythuviec.Text)
        End If

        If NewUser.txt_ngayhdld1.Text = "  /  /" Then
            ngayhdld1 = DBNull.Value
        Else
            ngayhdld1 = Convert.ToDateTime(NewUser.txt_ngayhdld1.Text)
        End If

        If NewUser.txt_ngayhdld2.Text = "  /  /" Then
            ngayhdld2 = DBNull.Value
        Else
            ngayhdld2 = Convert.ToDateTime(NewUser.txt_ngayhdld2.Text)
        End If

        If NewUser.txt_ngayhdld3.Text = "  /  /" Then
            ngayhdld3 = DBNull.Value
        Else
            ngayhdld3 = Convert.ToDateTime(NewUser.txt_ngayhdld3.Text)
        End If

        If NewUser.txt_ngaykethuc.Text = "  /  /" Then
            ngayketthuc = DBNull.Value
        Else
            ngayketthuc = Convert.ToDateTime(NewUser.txt_ngaykethuc.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keeps only the characters IsNumeric accepts, one at a time, and joins them. Each step
    ''' concatenates text and converts it back to Integer, so leading zeros vanish. For example,
    ''' "NV-0042" gives 42, and a string with no digits gives 0.
    ''' </summary>
    Public Function loclayso(chuoi As String) As Integer
        Dim result As Integer
        Dim dodaichuoi As Integer
        result = 0
        dodaichuoi = chuoi.Length
        For i As Integer = 1 To dodaichuoi
            If IsNumeric(Mid(chuoi, i, 1)) = True Then
                ' result & digit forms a string such as "04", which converts back to 4 on
                ' assignment. A digit run too large for Integer raises an overflow here.
                result = result & Mid(chuoi, i, 1)
            End If
        Next

        Return result
    End Function
    ''' <summary>
    ''' Returns True only when the code is absent from both Datawork and Resigned, so a code can
    ''' never be reused, even for someone in Resigned. The parameter is added again before the
    ''' second query.
    ''' </summary>
    Public Function kiemtramasonv(ByVal value As String) As Boolean
        SQL.AddParam("@value", value)
        SQL.ExecQuery("SELECT * FROM Datawork WHERE Maso_NV=@value;")

        If (SQL.RecordCount < 1) Then
            SQL.AddParam("@value", value)
            SQL.ExecQuery("SELECT * FROM Resigned WHERE Maso_NV=@value;")
            If (SQL.RecordCount < 1) Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Same two-table uniqueness check for an e-mail, except that an empty value always returns
    ''' True. A blank e-mail therefore never counts as a duplicate, even when blank rows exist.
    ''' </summary>
    Public Function kiemtraemail(ByVal value As String) As Boolean
        SQL.AddParam("@value", value)
        SQL.ExecQuery("SELECT * FROM Datawork WHERE Email=@value;")

        If (SQL.RecordCount < 1) Then
            SQL.AddParam("@value", value)
            SQL.ExecQuery("SELECT * FROM Resigned WHERE Email=@value;")
            If (SQL.RecordCount < 1) Then
                Return True
            Else
                kiemtraemail = False
                ' Reached when the address was found in Resigned only. A blank value still passes.
                If value = "" Then
                    kiemtraemail = True
                End If
            End If
        Else
            kiemtraemail = False
            If value = "" Then
                kiemtraemail = True
            End If
        End If
    End Function
    ''' <summary>
    ''' For editing an existing record. If the e-mail already belongs to masonv in the table chosen
    ''' by TypeData, the value is unchanged and passes. Otherwise it passes only if no row in
    ''' DataWork or Resigned uses it. For example, keeping one's own address gives True, while
    ''' taking someone else's gives False.
    ''' </summary>
    Public Function kiemtraemailupdate(ByVal email As String, ByVal masonv As String) As Boolean
        Dim data As String
        Select Case TypeData 'TypeData: 0. Tất cả - 1. Đang làm việc - 2. Đã nghỉ việc
            Case 1
                data = "DataWork"
            Case 2
                data = "Resigned"
            Case Else
                data = "DataWork"
        End Select
        SQL.AddParam("@email", email)
        SQL.AddParam("@masonv", masonv)
        ' The table name is one of the two literals chosen above, never user text. Email and code
        ' stay parameters.
        SQL.ExecQuery("SELECT * FROM " & data & " WHERE Email=@email And Maso_NV=@masonv;")

        ' No match for this pair means the e-mail is new or changed, so uniqueness across both
        ' tables decides. Unlike kiemtraemail, an empty e-mail gets no special pass here.
        If (SQL.RecordCount < 1) Then
            SQL.AddParam("@email", email)
            SQL.ExecQuery("SELECT * FROM DataWork WHERE Email=@email;")
            If (SQL.RecordCount < 1) Then
                SQL.AddParam("@email", email)
                SQL.ExecQuery("SELECT * FROM Resigned WHERE Email=@email;")
                If (SQL.RecordCount < 1) Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Phone counterpart of kiemtramasonv: True only when no row in Datawork or Resigned has this
    ''' number. An empty number is not treated specially.
    ''' </summary>
    Public Function kiemtrasdt(ByVal value As String) As Boolean
        SQL.AddParam("@value", value)
        SQL.ExecQuery("SELECT * FROM Datawork WHERE So_dien_thoai=@value;")

        If (SQL.RecordCount < 1) Then
            SQL.AddParam("@value", value)
            SQL.ExecQuery("SELECT * FROM Resigned WHERE So_dien_thoai=@value;")
            If (SQL.RecordCount < 1) Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Phone counterpart of kiemtraemailupdate: the record's own current number passes. Any other
    ''' number must be unused in both DataWork and Resigned.
    ''' </summary>
    Public Function kiemtrasdtupdate(ByVal sdt As String, ByVal masonv As String) As Boolean
        Dim data As String
        Select Case TypeData 'TypeData: 0. Tất cả - 1. Đang làm việc - 2. Đã nghỉ việc
            Case 1
                data = "DataWork"
            Case 2
                data = "Resigned"
            Case Else
                data = "DataWork"
        End Select
        SQL.AddParam("@sdt", sdt)
        SQL.AddParam("@masonv", masonv)
        SQL.ExecQuery("SELECT * FROM " & data & " WHERE So_dien_thoai=@sdt And Maso_NV=@masonv;")

        If (SQL.RecordCount < 1) Then
            SQL.AddParam("@sdt", sdt)
            SQL.ExecQuery("SELECT * FROM DataWork WHERE So_dien_thoai=@sdt;")
            If (SQL.RecordCount < 1) Then
                SQL.AddParam("@sdt", sdt)
                SQL.ExecQuery("SELECT * FROM Resigned WHERE So_dien_thoai=@sdt;")
                If (SQL.RecordCount < 1) Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Else
            Return True
        End If
    End Function
    Public Function CountCharacter(ByVal value As String, ByVal ch As Char) As Integer
        Dim cnt As Integer = 0
        For Each c As Char In value
            If c = ch Then cnt += 1
        Next
        Return cnt
    End Function
    Public Function GetFileName(ByVal path As String) As String
        Return System.IO.Path.GetFileName(path)
    End Function
    ''' <summary>
    ''' Resolves the local host name and takes the first address listed. It rebuilds that address
    ''' from its numeric Address value, which yields a dotted IPv4 string. This text is the key for
    ''' this machine's row in IP_Online.
    ''' </summary>
    Function GetIPAddress() As String
        Dim myHost As System.Net.IPHostEntry
        Dim myIP As System.Net.IPAddress
        Dim myIPText As String
        myHost = System.Net.Dns.GetHostByName(Net.Dns.GetHostName())
        ' On a machine with several addresses, which one comes first is up to the resolver, so
        ' other machines may see a different address in IP_Online.
        myIP = New System.Net.IPAddress(myHost.AddressList(0).Address)
        myIPText = myIP.ToString
        myHost = Nothing
        Return myIPText
    End Function
    ''' <summary>
    ''' Checks every other IP_Online entry by trying a TCP connection to port 45533, and deletes the
    ''' rows of peers that do not accept within one second. It runs on the calling thread, so n
    ''' silent peers cost about n seconds.
    ''' </summary>
    Public Sub CheckIPOnline()
        Dim client As New Sockets.Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
        Dim ListIP As New DataTable
        ' This machine's own row is excluded, so it is never probed or removed here.
        ListIP = SQL.truyvan("Select ip From IP_Online where ip <> '" & GetIPAddress() & "'", SQL.DBCon)
        Dim IP As String
        If ListIP.Rows.Count > 0 Then
            For i As Integer = 0 To ListIP.Rows.Count - 1
                IP = ListIP.Rows(i)(0).ToString
                ' BeginConnect starts the attempt, and the one-second WaitOne on its handle bounds
                ' how long each address can block.
                Dim ar As IAsyncResult = client.BeginConnect(IP, 45533, Nothing, Nothing)
                ' A refused connection completes at once too, so only a connected socket counts.
                Dim success As Boolean = ar.AsyncWaitHandle.WaitOne(1000, True) AndAlso client.Connected
                If (Not success) Then
                    client.Close()
                    'Kick IP
                    SQL.truyvan("Delete From IP_Online where ip = '" & Replace(ListIP.Rows(i)(0).ToString, "'", "''") & "'", SQL.DBCon)
                End If
                client.Close()
                ' A closed Socket cannot be used again, so a fresh one is made for the next
                ' address.
                client = New Sockets.Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
            Next
        End If
        client.Close()
    End Sub
    ''' <summary>
    ''' Writes one Log row with the local time and user, then passes the same text to
    ''' Chat.SendNoticeAll with type code 3, which Notice_Run treats as a notice.
    ''' </summary>
    Public Sub LogAdd(ByVal user As String, ByVal Message As String)
        SQL.AddParam("@info", Message)
        SQL.AddParam("@time", Date.Now)
        SQL.AddParam("@username", user)
        SQL.ExecQuery("INSERT INTO Log (Info, Time, Username) VALUES (@info,@time,@username);")
        Chat.SendNoticeAll(user, Message, 3)
    End Sub
    ''' <summary>
    ''' Expects a string of digits only. It reads the string right to left in groups of three, words
    ''' each group with readNum, and adds the group's place word. For example, "1000500" gives
    ''' groups "500", "000" and "1", so the result is "Một triệu năm trăm " with a trailing space.
    ''' </summary>
    Function VND(ByVal sSoTien As String) As String
        ' Place words by group index from the right: 0 none, 1 thousand, 2 million, 3 billion,
        ' then thousand and million again. That covers six groups (18 digits); a seventh group
        ' would index past the array.
        Dim sHauto As String() = {"", "nghìn ", "triệu ", "tỷ ", "nghìn ", "triệu "}

        Dim sTemp As String
        Dim sPart As String
        Dim i As Byte
        Dim nIndex As Byte
        VND = ""

        ' Each pass removes one group from the right end, so the loop ends when the string is
        ' empty. An empty input skips the loop, and the Right call below is then given a length of
        ' -1, which raises an ArgumentException.
        Do While Not sSoTien.Equals("")
            If sSoTien.Length <> 0 Then
                sTemp = getNum(sSoTien)

                ' Drops the group just read. For example, "1000500" becomes "1000", then "1", then
                ' "".
                sSoTien = Microsoft.VisualBasic.Left(sSoTien, sSoTien.Length - sTemp.Length)
                sPart = readNum(sTemp)
                sTemp = sPart

                If Not sTemp.Equals("") Then
                    ' A group that reads as empty, such as "000", gets no place word, yet nIndex
                    ' still advances so higher groups keep their places.
                    sPart = sPart & sHauto(nIndex)
                    VND = sPart & VND
                End If
                nIndex += 1
            End If
        Loop
        ' Upper-cases the first letter only. For example, "một" becomes "Một".
        sPart = UCase(Microsoft.VisualBasic.Left(VND, 1))
        VND = sPart & Microsoft.VisualBasic.Right(VND, Len(VND) - 1)

    End Function
    ''' <summary>
    ''' Returns the last three characters, or the whole string when it is shorter. VND then strips
    ''' these from the end.
    ''' </summary>
    Public Function getNum(ByVal sSoTien As String) As String
        If sSoTien.Length >= 3 Then
            getNum = Microsoft.VisualBasic.Right(sSoTien, 3)
        Else
            getNum = Microsoft.VisualBasic.Right(sSoTien, sSoTien.Length)
        End If

    End Function
    ''' <summary>
    ''' Words one group of one to three digits in Vietnamese, with each word followed by a space.
    ''' Digit characters index sSoDoc through implicit conversion. For example, "005" gives "không
    ''' trăm linh năm ", "15" gives "mười lăm ", "21" gives "hai mươi mốt " and "000" gives "".
    ''' </summary>
    Public Function readNum(ByVal sSoTien As String) As String
        Dim bDu As Boolean, bChuc As Boolean, sTemp As String = "", sHold As String
        Dim sSoDoc As String() = {"không ", "một ", "hai ", "ba ", "bốn ", "năm ", "sáu ", "bảy ", "tám ", "chín "}

        sHold = sSoTien
        If sSoTien.Length = 3 Then
            ' The hundreds word appears whenever any of the three digits is nonzero, even a
            ' leading zero. This keeps inner groups such as "005" read as "không trăm linh năm"
            ' and not just "năm".
            If Microsoft.VisualBasic.Left(sSoTien, 1) <> 0 Or Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Right(sSoTien, 2), 1) <> 0 Or Microsoft.VisualBasic.Right(sSoTien, 1) <> 0 Then
                sTemp += sSoDoc(Microsoft.VisualBasic.Left(sSoTien, 1)) & "trăm "
            End If
            sSoTien = Microsoft.VisualBasic.Right(sSoTien, 2)
        End If

        ' The tens digit 0 adds "linh" only when a units digit follows, and it sets bDu. Tens 1
        ' gives "mười". Tens 2–9 give the digit plus "mươi" and set bChuc.
        If sSoTien.Length = 2 Then
            If Microsoft.VisualBasic.Left(sSoTien, 1) = 0 Then
                If Microsoft.VisualBasic.Right(sSoTien, 1) <> 0 Then sTemp += "linh "
                bDu = True
            Else
                ' In this single-line If, both statements after Else belong to the Else branch, so
                ' bChuc is set only for tens 2–9.
                If Microsoft.VisualBasic.Left(sSoTien, 1) = 1 Then sTemp += "mười " Else sTemp += sSoDoc(Microsoft.VisualBasic.Left(sSoTien, 1)) & "mươi " : bChuc = True
            End If
            sSoTien = Microsoft.VisualBasic.Right(sSoTien, 1)
        End If

        If Microsoft.VisualBasic.Right(sSoTien, 1) <> 0 Then
            ' Units 5 is read "lăm" after a tens word, but "năm" when the whole group is the
            ' single digit 5 or follows "linh" (bDu). For example, "25" gives "hai mươi lăm " and
            ' "105" gives "một trăm linh năm ".
            If Microsoft.VisualBasic.Left(sSoTien, 1) = 5 And Not bDu Then
                If sHold.Length = 1 Then sTemp += "năm " Else sTemp += "lăm "
            Else
                ' Units 1 becomes "mốt" only after a "mươi" tens word. "21" gives "hai mươi mốt ",
                ' while "11" stays "mười một " and "101" stays "một trăm linh một ".
                If Microsoft.VisualBasic.Left(sSoTien, 1) = 1 And bChuc And Not bDu And sTemp <> "" Then
                    sTemp += "mốt "
                Else
                    sTemp += sSoDoc(Microsoft.VisualBasic.Left(sSoTien, 1))
                End If
            End If
        Else
        End If
        Return sTemp
    End Function
    ''' <summary>
    ''' Starts a new thread that shows Loading as a modal dialog, but only while tenform is hidden.
    ''' The thread is kept in lenh for threadstop. Errors are ignored, so a failure simply leaves no
    ''' loading dialog.
    ''' </summary>
    Sub threadshow(ByVal tenform As Form)
        On Error Resume Next
        If tenform.Visible = False Then
            ' The dialog runs its own message loop on this thread, so it stays responsive while
            ' the calling thread is busy. The thread lives until the dialog closes.
            lenh = New Thread(Sub()
                                  Dim form As New Loading
                                  form.ShowDialog()
                              End Sub)
            lenh.Start()
        End If
    End Sub
    ''' <summary>
    ''' Ends the thread started by threadshow. It waits up to 50 × 100 ms = 5 s for the Loading form
    ''' to get a handle and closes it through Invoke, then allows the thread another second to
    ''' finish before aborting it.
    ''' </summary>
    Sub threadstop()
        If Not lenh Is Nothing Then
            If lenh.IsAlive Then
                ' On Mono an aborted ShowDialog leaves the thread's windows in a broken state: once
                ' Loading is up it is closed on its own thread, which then ends by itself.
                For i As Integer = 1 To 50
                    Dim f As Loading = Application.OpenForms.OfType(Of Loading)().FirstOrDefault()
                    If f IsNot Nothing AndAlso f.IsHandleCreated Then
                        f.Invoke(Sub() f.Close())
                        Exit For
                    End If
                    Thread.Sleep(100)
                Next
                ' Join returns False if the thread is still running after 1000 ms. Only then is
                ' the thread aborted.
                If Not lenh.Join(1000) Then lenh.Abort()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs on the program's UI thread, to which Chat's listener hands each message. Type codes are
    ''' 0 chat, 1 online, 2 offline, 3 notice, 4 new and 5 update. Any other value only sets
    ''' Chat.ColorType to black. Notice.Show returns at once; a notice that comes while the pop-up is
    ''' open refills it.
    ''' </summary>
    Public Sub Notice_Run(ByVal User As String, ByVal sms As String, ByVal Type As Integer)
        ' The branches below are nested Ifs on Type, tested in the order 0 through 5. The final
        ' Else handles every other code.
        Dim xuly As New Action(Sub()
                               If Type = 0 Then
                                   ' Own messages are right-aligned with a blue body. Messages
                                   ' from others are left-aligned with a black body. Both get an
                                   ' italic header made of the user name and the local time.
                                   If User = Userlogin Then
                                       ' Placing the selection past the end makes the Selection
                                       ' settings apply to the text AddLine appends next.
                                       Chat.RichTextBox1.Select(Chat.RichTextBox1.TextLength + 1, 1)
                                       Chat.RichTextBox1.SelectionColor = Color.Black
                                       Chat.RichTextBox1.SelectionFont = New Font("Segoe UI", 8, FontStyle.Italic)
                                       Chat.RichTextBox1.SelectionAlignment = HorizontalAlignment.Right
                                       Chat.AddLine(Chat.RichTextBox1, User & ", " & My.Computer.Clock.LocalTime, 10000)
                                       Chat.RichTextBox1.SelectionColor = Color.Blue
                                       Chat.RichTextBox1.SelectionFont = New Font("Segoe UI", 8)
                                       Chat.AddLine(Chat.RichTextBox1, sms, 10000)
                                       Chat.RichTextBox1.ScrollToCaret()
                                   Else
                                       Chat.RichTextBox1.Select(Chat.RichTextBox1.TextLength + 1, 1)
                                       Chat.RichTextBox1.SelectionColor = Color.Black
                                       Chat.RichTextBox1.SelectionFont = New Font("Segoe UI", 8, FontStyle.Italic)
                                       Chat.RichTextBox1.SelectionAlignment = HorizontalAlignment.Left
                                       Chat.AddLine(Chat.RichTextBox1, User & ", " & My.Computer.Clock.LocalTime, 10000)
                                       Chat.RichTextBox1.SelectionColor = Color.Black
                                       Chat.RichTextBox1.SelectionFont = New Font("Segoe UI", 8)
                                       Chat.AddLine(Chat.RichTextBox1, sms, 10000)
                                       Chat.RichTextBox1.ScrollToCaret()
                                   End If

                                   Notice.RichTextBox1.Text = ""
                                   ' The pop-up shows at most 140 characters of "User: message"
                                   ' plus "...". For example, a 150-character line becomes 143
                                   ' characters.
                                   If (User & ": " & sms).Length > 140 Then
                                       Notice.RichTextBox1.SelectedText = Microsoft.VisualBasic.Left(User & ": " & sms, 140) & "..."
                                   Else
                                       Notice.RichTextBox1.SelectedText = User & ": " & sms
                                   End If
                                   ' The label always receives the full, untruncated line.
                                   Notice.lblMessage.Text = User & ": " & sms
                                   If Notice.RichTextBox1.Text.Contains(User) Then
                                       Notice.RichTextBox1.SelectionStart = Chat.RichTextBox1.Find(User).ToString()
                                       Notice.RichTextBox1.SelectionLength = Chat.RichTextBox1.Find(":").ToString()
                                       ' Selects the name and its colon: a user "an" selects the
                                       ' three characters "an:", which are then coloured and made
                                       ' bold.
                                       Notice.RichTextBox1.Select(0, User.Length + 1)
                                       Dim data As New DataTable
                                       ' The sender's colour comes from Login.Admin: red when it
                                       ' converts to True, blue when False, and black when the
                                       ' lookup returns no row or more than one.
                                       data = SQL.truyvan("Select Admin From Login where Username = '" & Replace(User, "'", "''") & "'", SQL.DBCon)

                                       If data.Rows.Count = 1 Then
                                           If CBool(data.Rows(0)(0).ToString) = True Then
                                               Notice.RichTextBox1.SelectionColor = Color.Red
                                           Else
                                               Notice.RichTextBox1.SelectionColor = Color.Blue
                                           End If
                                       Else
                                           Notice.RichTextBox1.SelectionColor = Color.Black
                                       End If

                                       Notice.RichTextBox1.SelectionFont = New Font("Segoe UI", 8, FontStyle.Bold)
                                       ' Collapses the selection to the start so no range stays
                                       ' highlighted after styling.
                                       Notice.RichTextBox1.Select(0, 0)
                                       Notice.PictureBox1.Image = My.Resources.ezgif_2_f8036b6418
                                       Notice.PictureBox1.Size = New Size(40, 38)
                                       Notice.PictureBox1.Location = New Point(5, 12)
                                   End If


                                   If Chat.Visible = False Then
                                       ' The chat pop-up shows only while Chat is hidden and the
                                       ' ini key NoticeChat under RalreMex equals 1 (a missing
                                       ' key reads as 0).
                                       If Val(SQL.objIniFile.GetString("RalreMex", "NoticeChat", "")) = 1 Then
                                           Notice.Show()
                                       End If

                                   End If
                                   ' Updated for every chat message, whether or not the pop-up was
                                   ' shown.
                                   Chat.lblStat.Text = "Tin nhắn cuối cùng lúc: " & My.Computer.Clock.LocalTime
                               Else
                                   ' Status types 1–5 share one layout: the title label, an icon,
                                   ' and the text "[User]message" with the name bold and coloured
                                   ' by the same Admin lookup. Unlike chat, these show the pop-up
                                   ' without checking Chat visibility or the ini setting.
                                   If Type = 1 Then
                                       Chat.ColorType = Color.Green
                                       Notice.PictureBox1.Image = My.Resources._on
                                       Notice.PictureBox1.Size = New Size(40, 38)
                                       Notice.PictureBox1.Location = New Point(5, 20)
                                       Notice.RichTextBox1.Text = ""
                                       Notice.RichTextBox1.SelectionColor = Chat.ColorType
                                       Notice.lb_title.ForeColor = Chat.ColorType
                                       Notice.lb_title.Text = ".:ONLINE:."
                                       ' The text was cleared on the line before, so SelectedText
                                       ' is empty and the box ends up holding "[User]" followed by
                                       ' the message.
                                       Notice.RichTextBox1.SelectedText = Notice.RichTextBox1.SelectedText & "[" & User & "]" & sms
                                       If Notice.RichTextBox1.Text.Contains(User) Then
                                           Notice.RichTextBox1.SelectionStart = Notice.RichTextBox1.Find("[").ToString()
                                           Notice.RichTextBox1.SelectionLength = Notice.RichTextBox1.Find("]").ToString()
                                           ' Selects only the text between the first brackets. For
                                           ' "[an]hi", "[" is at 0 and "]" is at 3, so the
                                           ' selection starts at 1 with length 2, which is "an".
                                           Notice.RichTextBox1.Select(Notice.RichTextBox1.Find("[") + "[".Length, Notice.RichTextBox1.Find("]") - (Notice.RichTextBox1.Find("[") + "[".Length))

                                           Dim data As New DataTable
                                           data = SQL.truyvan("Select Admin From Login where Username = '" & Replace(User, "'", "''") & "'", SQL.DBCon)

                                           If data.Rows.Count = 1 Then
                                               If CBool(data.Rows(0)(0).ToString) = True Then
                                                   Notice.RichTextBox1.SelectionColor = Color.Red
                                               Else
                                                   Notice.RichTextBox1.SelectionColor = Color.Blue
                                               End If
                                           Else
                                               Notice.RichTextBox1.SelectionColor = Color.Black
                                           End If

                                           Notice.RichTextBox1.SelectionFont = New Font("Segoe UI", 8, FontStyle.Bold)
                                           Notice.RichTextBox1.Select(0, 0)
                                           ' Sizes the pop-up to the text box: heights 25, 38 and
                                           ' 51 map to form heights 95, 110 and 130. Any other
                                           ' height leaves the form at its current size.
                                           If Notice.RichTextBox1.Height = 25 Then
                                               Notice.Height = 95
                                           End If
                                           If Notice.RichTextBox1.Height = 38 Then
                                               Notice.Height = 110
                                           End If
                                           If Notice.RichTextBox1.Height = 51 Then
                                               Notice.Height = 130
                                           End If
                                           Notice.Show()
                                       End If

                                   Else
                                       If Type = 2 Then
                                           Chat.ColorType = Color.Red
                                           Notice.PictureBox1.Image = My.Resources.Off
                                           Notice.PictureBox1.Size = New Size(40, 38)
                                           Notice.PictureBox1.Location = New Point(5, 25)
                                           Notice.RichTextBox1.Text = ""
                                           Notice.RichTextBox1.SelectionColor = Chat.ColorType
                                           Notice.lb_title.ForeColor = Color.Black
                                           Notice.lb_title.Text = ".:OFFLINE:."
                                           Notice.RichTextBox1.SelectedText = Notice.RichTextBox1.SelectedText & "[" & User & "]" & sms
                                           If Notice.RichTextBox1.Text.Contains(User) Then
                                               Notice.RichTextBox1.SelectionStart = Notice.RichTextBox1.Find("[").ToString()
                                               Notice.RichTextBox1.SelectionLength = Notice.RichTextBox1.Find("]").ToString()
                                               Notice.RichTextBox1.Select(Notice.RichTextBox1.Find("[") + "[".Length, Notice.RichTextBox1.Find("]") - (Notice.RichTextBox1.Find("[") + "[".Length))

                                               Dim data As New DataTable
                                               data = SQL.truyvan("Select Admin From Login where Username = '" & Replace(User, "'", "''") & "'", SQL.DBCon)

                                               If data.Rows.Count = 1 Then
                                                   If CBool(data.Rows(0)(0).ToString) = True Then
                                                       Notice.RichTextBox1.SelectionColor = Color.Red
                                                   Else
                                                       Notice.RichTextBox1.SelectionColor = Color.Blue
                                                   End If
                                               Else
                                                   Notice.RichTextBox1.SelectionColor = Color.Black
                                               End If

                                               Notice.RichTextBox1.SelectionFont = New Font("Segoe UI", 8, FontStyle.Bold)
                                               Notice.RichTextBox1.Select(0, 0)
                                               If Notice.RichTextBox1.Height = 25 Then
                                                   Notice.Height = 95
                                               End If
                                               If Notice.RichTextBox1.Height = 38 Then
                                                   Notice.Height = 110
                                               End If
                                               If Notice.RichTextBox1.Height = 51 Then
                                                   Notice.Height = 130
                                               End If
                                               Notice.Show()
                                           End If
                                       Else
                                           If Type = 3 Then
                                               Chat.ColorType = Color.DarkBlue
                                               Notice.PictureBox1.Image = My.Resources.notice
                                               Notice.PictureBox1.Size = New Size(40, 38)
                                               Notice.PictureBox1.Location = New Point(5, 25)
                                               Notice.RichTextBox1.Text = ""
                                               Notice.RichTextBox1.SelectionColor = Chat.ColorType
                                               Notice.lb_title.ForeColor = Color.Blue
                                               Notice.lb_title.Text = ".:THÔNG BÁO:."
                                               Notice.RichTextBox1.SelectedText = Notice.RichTextBox1.SelectedText & "[" & User & "]" & sms
                                               If Notice.RichTextBox1.Text.Contains(User) Then
                                                   Notice.RichTextBox1.SelectionStart = Notice.RichTextBox1.Find("[").ToString()
                                                   Notice.RichTextBox1.SelectionLength = Notice.RichTextBox1.Find("]").ToString()
                                                   Notice.RichTextBox1.Select(Notice.RichTextBox1.Find("[") + "[".Length, Notice.RichTextBox1.Find("]") - (Notice.RichTextBox1.Find("[") + "[".Length))

                                                   Dim data As New DataTable
                                                   data = SQL.truyvan("Select Admin From Login where Username = '" & Replace(User, "'", "''") & "'", SQL.DBCon)

                                                   If data.Rows.Count = 1 Then
                                                       If CBool(data.Rows(0)(0).ToString) = True Then
                                                           Notice.RichTextBox1.SelectionColor = Color.Red
                                                       Else
                                                           Notice.RichTextBox1.SelectionColor = Color.Blue
                                                       End If
                                                   Else
                                                       Notice.RichTextBox1.SelectionColor = Color.Black
                                                   End If
                                                   Notice.RichTextBox1.SelectionFont = New Font("Segoe UI", 8, FontStyle.Bold)
                                                   Notice.RichTextBox1.Select(0, 0)
                                                   If Notice.RichTextBox1.Height = 25 Then
                                                       Notice.Height = 95
                                                   End If
                                                   If Notice.RichTextBox1.Height = 38 Then
                                                       Notice.Height = 110
                                                   End If
                                                   If Notice.RichTextBox1.Height = 51 Then
                                                       Notice.Height = 130
                                                   End If
                                                   Notice.Show()
                                               End If
                                           Else
                                               ' Types 4 and 5 skip the resizing step, so the
                                               ' pop-up keeps the height set by the previous
                                               ' notice.
                                               If Type = 4 Then
                                                   Chat.ColorType = Color.Blue
                                                   Notice.PictureBox1.Image = My.Resources.ezgif_2_f8036b6418
                                                   Notice.PictureBox1.Size = New Size(40, 38)
                                                   Notice.PictureBox1.Location = New Point(5, 12)
                                                   Notice.RichTextBox1.Text = ""
                                                   Notice.RichTextBox1.SelectionColor = Chat.ColorType
                                                   Notice.lb_title.ForeColor = Color.Blue
                                                   Notice.lb_title.Text = ".:NEW:."
                                                   Notice.RichTextBox1.SelectedText = Notice.RichTextBox1.SelectedText & "[" & User & "]" & sms
                                                   If Notice.RichTextBox1.Text.Contains(User) Then
                                                       Notice.RichTextBox1.SelectionStart = Notice.RichTextBox1.Find("[").ToString()
                                                       Notice.RichTextBox1.SelectionLength = Notice.RichTextBox1.Find("]").ToString()
                                                       Notice.RichTextBox1.Select(Notice.RichTextBox1.Find("[") + "[".Length, Notice.RichTextBox1.Find("]") - (Notice.RichTextBox1.Find("[") + "[".Length))
                                                       Dim data As New DataTable
                                                       data = SQL.truyvan("Select Admin From Login where Username = '" & Replace(User, "'", "''") & "'", SQL.DBCon)

                                                       If data.Rows.Count = 1 Then
                                                           If CBool(data.Rows(0)(0).ToString) = True Then
                                                               Notice.RichTextBox1.SelectionColor = Color.Red
                                                           Else
                                                               Notice.RichTextBox1.SelectionColor = Color.Blue
                                                           End If
                                                       Else
                                                           Notice.RichTextBox1.SelectionColor = Color.Black
                                                       End If

                                                       Notice.RichTextBox1.SelectionFont = New Font("Segoe UI", 8, FontStyle.Bold)
                                                       Notice.RichTextBox1.Select(0, 0)
                                                       Notice.Show()
                                                   End If
                                               Else
                                                   If Type = 5 Then
                                                       Chat.ColorType = Color.Orange
                                                       Notice.PictureBox1.Image = My.Resources.update
                                                       Notice.PictureBox1.Size = New Size(40, 38)
                                                       Notice.PictureBox1.Location = New Point(5, 30)
                                                       Notice.RichTextBox1.Text = ""
                                                       Notice.RichTextBox1.SelectionColor = Chat.ColorType
                                                       Notice.lb_title.ForeColor = Color.Blue
                                                       Notice.lb_title.Text = ".:CẬP NHẬT:."
                                                       Notice.RichTextBox1.SelectedText = Notice.RichTextBox1.SelectedText & "[" & User & "]" & sms
                                                       If Notice.RichTextBox1.Text.Contains(User) Then
                                                           Notice.RichTextBox1.SelectionStart = Notice.RichTextBox1.Find("[").ToString()
                                                           Notice.RichTextBox1.SelectionLength = Notice.RichTextBox1.Find("]").ToString()
                                                           Notice.RichTextBox1.Select(Notice.RichTextBox1.Find("[") + "[".Length, Notice.RichTextBox1.Find("]") - (Notice.RichTextBox1.Find("[") + "[".Length))
                                                           Dim data As New DataTable
                                                           data = SQL.truyvan("Select Admin From Login where Username = '" & Replace(User, "'", "''") & "'", SQL.DBCon)

                                                           If data.Rows.Count = 1 Then
                                                               If CBool(data.Rows(0)(0).ToString) = True Then
                                                                   Notice.RichTextBox1.SelectionColor = Color.Red
                                                               Else
                                                                   Notice.RichTextBox1.SelectionColor = Color.Blue
                                                               End If
                                                           Else
                                                               Notice.RichTextBox1.SelectionColor = Color.Black
                                                           End If
                                                           Notice.RichTextBox1.SelectionFont = New Font("Segoe UI", 8, FontStyle.Bold)
                                                           Notice.RichTextBox1.Select(0, 0)
                                                           Notice.Show()
                                                       End If
                                                   Else
                                                       ' An unknown type only resets the colour; neither
                                                       ' window is changed or shown.
                                                       Chat.ColorType = Color.Black
                                                   End If
                                               End If
                                           End If
                                       End If
                                   End If
                               End If

                           End Sub)
        ' The action is called directly and not through Invoke, so the caller must already be on
        ' the UI thread that owns Chat and Notice.
        xuly()
    End Sub
End Module
