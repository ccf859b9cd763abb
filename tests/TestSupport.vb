''' <summary>
''' Closes each message box that the program shows on the test's thread, answering it with Answer,
''' and keeps its text, so a test can run a handler that reaches MsgBox.
''' </summary>
Public Class MsgBoxes
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Public Answer As DialogResult = DialogResult.OK
    Private WithEvents dongho As New Timer With {.Interval = 50, .Enabled = True}

    Private Sub dongho_Tick(sender As Object, e As EventArgs) Handles dongho.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Dim noidung = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Texts.Add(If(noidung Is Nothing, f.Text, CStr(noidung.GetValue(f))))
                f.DialogResult = Answer
            End If
        Next
    End Sub

    Public Function LastText() As String
        Return If(Texts.Count = 0, "", Texts.Last())
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        dongho.Dispose()
    End Sub
End Class

Public Module Screens
    ''' <summary>The program's default form instances on this thread, as its own code reaches them.</summary>
    Friend ReadOnly Property Forms As Global.RalreMex.My.MyProject.MyForms
        Get
            Return Global.RalreMex.My.MyProject.Forms
        End Get
    End Property
End Module

''' <summary>
''' The test host does not run from the program's folder, so Application.StartupPath is not where
''' the program's settings are: every test class starts from here, which points the program's
''' settings at its folder and its connection at the ralremex_test database.
''' </summary>
Public MustInherit Class ProgramTest
    Shared Sub New()
        SQL.objIniFile = New clsINI(IO.Path.GetDirectoryName(GetType(SQLControl).Assembly.Location) & "\RalreMex.ini")
        SQL.DBCon.ConnectionString = "Host=127.0.0.1;Database=ralremex_test;Username=ralremex;Password=ralremex"
    End Sub

    ''' <summary>
    ''' Start and Login stay open, hidden, while the program runs, and checkclose counts them among
    ''' the open forms (a miscount ends the thread's message loop): so they are there for every test.
    ''' </summary>
    Public Sub New()
        If Forms.Start.IsHandleCreated Then Return
        Forms.Start.Show()
        Forms.Start.Hide()
        Forms.Login.Show()
        Forms.Login.Hide()
    End Sub
End Class
