' Stand-in for SAP Crystal Reports (CrystalDecisions.CrystalReports.Engine and the WinForms viewer
' CrystalDecisions.Windows.Forms): a report holds sections of named objects (text objects, and
' field objects that list a column of the data), takes its rows through SetDataSource, and the
' viewer shows each section's text objects as labels and the rows as a grid, plainly.
Imports System.Collections.ObjectModel

Namespace CrystalDecisions.CrystalReports.Engine
    Public MustInherit Class ReportObject
        Public ReadOnly Name As String
        Protected Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class TextObject
        Inherits ReportObject
        Public Property Text As String
        Public Sub New(name As String, text As String)
            MyBase.New(name)
            Me.Text = text
        End Sub
    End Class

    ''' <summary>One column of the report's rows: the data column Name under the heading Heading.</summary>
    Public Class FieldObject
        Inherits ReportObject
        Public ReadOnly Heading As String
        Public Sub New(name As String, heading As String)
            MyBase.New(name)
            Me.Heading = heading
        End Sub
    End Class

    Public Class ReportObjects
        Inherits KeyedCollection(Of String, ReportObject)
        Protected Overrides Function GetKeyForItem(item As ReportObject) As String
            Return item.Name
        End Function
    End Class

    Public Class Section
        Public ReadOnly ReportObjects As New ReportObjects()
    End Class

    Public Class ReportClass
        ''' <summary>The sections from the top of the report down.</summary>
        Public ReadOnly Sections As New List(Of Section)
        Public Property DataSource As System.Data.DataTable

        Public Sub SetDataSource(dataTable As System.Data.DataTable)
            DataSource = dataTable
        End Sub
    End Class
End Namespace

Namespace CrystalDecisions.Windows.Forms
    Public Class CrystalReportViewer
        Inherits UserControl
        Private _reportSource As Object
        Private ReadOnly trang As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .WrapContents = False, .AutoScroll = True, .BackColor = Color.White}

        Public Sub New()
            Me.Controls.Add(trang)
        End Sub

        ''' <summary>Setting a report lays it out: text objects as labels, field objects as grid columns filled with the report's rows.</summary>
        Public Property ReportSource As Object
            Get
                Return _reportSource
            End Get
            Set(value As Object)
                _reportSource = value
                trang.Controls.Clear()
                Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportClass = value
                If rpt Is Nothing Then Return
                For Each sec In rpt.Sections
                    Dim cot = sec.ReportObjects.OfType(Of CrystalDecisions.CrystalReports.Engine.FieldObject)().ToList()
                    Dim dong As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False}
                    For Each t In sec.ReportObjects.OfType(Of CrystalDecisions.CrystalReports.Engine.TextObject)()
                        dong.Controls.Add(New Label With {.Name = t.Name, .Text = t.Text, .AutoSize = True, .Margin = New Padding(6)})
                    Next
                    If dong.Controls.Count > 0 Then trang.Controls.Add(dong)
                    If cot.Count > 0 Then
                        Dim grid As New DataGridView With {.ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False, .BackgroundColor = Color.White,
                            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells, .Width = Math.Max(Me.ClientSize.Width - 30, 300)}
                        For Each c In cot
                            grid.Columns.Add(c.Name, c.Heading)
                        Next
                        For Each r As System.Data.DataRow In rpt.DataSource.Rows
                            grid.Rows.Add(cot.Select(Function(c) If(TypeOf r(c.Name) Is Date, CDate(r(c.Name)).ToString("dd/MM/yyyy"), r(c.Name))).ToArray())
                        Next
                        grid.Height = grid.ColumnHeadersHeight + (grid.Rows.Count + 1) * grid.RowTemplate.Height
                        trang.Controls.Add(grid)
                    End If
                Next
            End Set
        End Property
    End Class
End Namespace
