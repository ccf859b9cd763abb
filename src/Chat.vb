Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' Activity notices between the machines in IP_Online. Each machine listens on TCP port 45533
''' (the port CheckIPOnline probes) from login to logout; a message arrives as user, type and text
''' separated by tabs and is handed to the thread that started listening (Login's, the UI thread),
''' which runs Notice_Run.
''' </summary>
Public Class Chat
    Public ColorType As Color = Color.Black
    Private listener As TcpListener
    Private ngucanh As Threading.SynchronizationContext

    Public Sub Startlisten()
        If listener IsNot Nothing Then Exit Sub
        listener = New TcpListener(IPAddress.Any, 45533)
        listener.Start()
        ngucanh = New WindowsFormsSynchronizationContext()
        Dim nghe As New Threading.Thread(AddressOf Nhantin) With {.IsBackground = True}
        nghe.Start(listener)
    End Sub

    Private Sub Nhantin(ByVal server As Object)
        Try
            Do
                Using client As TcpClient = CType(server, TcpListener).AcceptTcpClient(), reader As New StreamReader(client.GetStream(), Encoding.UTF8)
                    Dim tin As String() = reader.ReadToEnd().Split(New Char() {vbTab}, 3)
                    If tin.Length = 3 Then ngucanh.Post(Sub(x) Notice_Run(tin(0), tin(2), Val(tin(1))), Nothing)
                End Using
            Loop
        Catch ex As SocketException
            ' Closesocket stopped the listener.
        End Try
    End Sub

    Public Sub Closesocket()
        If listener Is Nothing Then Exit Sub
        listener.Stop()
        listener = Nothing
    End Sub

    Public Sub SendNoticeAll(ByVal User As String, ByVal sms As String, ByVal Type As Integer)
        Dim ListIP As DataTable = SQL.truyvan("Select ip From IP_Online", SQL.DBCon)
        For Each row As DataRow In ListIP.Rows
            Try
                Using client As New TcpClient(row("ip").ToString, 45533), writer As New StreamWriter(client.GetStream(), New UTF8Encoding(False))
                    writer.Write(User & vbTab & Type & vbTab & sms)
                End Using
            Catch ex As SocketException
                ' That machine is not listening; CheckIPOnline removes it.
            End Try
        Next
    End Sub

    Public Sub AddLine(ByVal box As RichTextBox, ByVal text As String, ByVal maxLines As Integer)
        box.AppendText(text & vbNewLine)
        If box.Lines.Length > maxLines Then box.Lines = box.Lines.Skip(box.Lines.Length - maxLines).ToArray()
    End Sub
End Class
