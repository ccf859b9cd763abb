' Stand-in for Spire.Doc (and Spire.License): only what Print's handlers call. Document.LoadFromFile
' reads a .docx's paragraphs and PrintDocument draws their text plainly, page after page.
Imports System.Drawing.Printing
Imports System.IO.Compression
Imports System.Xml.Linq

Namespace Spire.License
    Public Class LicenseProvider
        ' Keeps nothing: the stand-in needs no key.
        Public Shared Sub SetLicenseKey(key As String)
        End Sub
    End Class
End Namespace

Namespace Spire.Doc
    Public Class Document
        Private ReadOnly printer As New ParagraphPrinter()

        Public ReadOnly Property PrintDocument As PrintDocument
            Get
                Return printer
            End Get
        End Property

        Public Sub LoadFromFile(fileName As String)
            Dim W As XNamespace = "http://schemas.openxmlformats.org/wordprocessingml/2006/main"
            Dim xml As XDocument
            Using zip As ZipArchive = ZipFile.OpenRead(fileName), s = zip.GetEntry("word/document.xml").Open()
                xml = XDocument.Load(s, LoadOptions.PreserveWhitespace)
            End Using
            printer.Paragraphs.Clear()
            For Each p In xml.Descendants(W + "p")
                Dim para As New ParagraphPrinter.Paragraph()
                For Each r In p.Elements(W + "r").Concat(p.Elements(W + "hyperlink").Elements(W + "r"))
                    For Each x In r.Elements()
                        If x.Name = W + "t" Then para.Text &= x.Value
                        If x.Name = W + "tab" Then para.Text &= vbTab
                    Next
                Next
                para.Center = p.Elements(W + "pPr").Elements(W + "jc").Any(Function(j) CStr(j.Attribute(W + "val")) = "center")
                Dim rPr As XElement = p.Elements(W + "r").Elements(W + "rPr").FirstOrDefault()
                If rPr IsNot Nothing Then
                    If rPr.Element(W + "sz") IsNot Nothing Then para.Size = CSng(CInt(rPr.Element(W + "sz").Attribute(W + "val")) / 2)
                End If
                printer.Paragraphs.Add(para)
            Next
        End Sub
    End Class

    ' A plain renderer: each paragraph's text wrapped in the margins, a new page when full.
    Friend Class ParagraphPrinter
        Inherits PrintDocument

        Friend Class Paragraph
            Public Text As String = ""
            Public Center As Boolean
            Public Size As Single = 11
        End Class

        Friend ReadOnly Paragraphs As New List(Of Paragraph)
        Private index, offset As Integer
        ' One regular font per size for the whole job: on Mono, a page that mixes bold and regular
        ' faces loses glyphs in the printed file.
        Private ReadOnly fonts As New Dictionary(Of Single, Font)

        Protected Overrides Sub OnBeginPrint(e As PrintEventArgs)
            index = 0
            offset = 0
            MyBase.OnBeginPrint(e)
        End Sub

        Protected Overrides Sub OnEndPrint(e As PrintEventArgs)
            MyBase.OnEndPrint(e)
            For Each f In fonts.Values
                f.Dispose()
            Next
            fonts.Clear()
        End Sub

        Protected Overrides Sub OnPrintPage(e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            ' Mono's printer graphics (not its preview) take each unit as a point where .NET takes a
            ' hundredth of an inch, and draw fonts 96/72 too large: there the page is laid out in
            ' points and fonts are made 72/96 of their size.
            Dim area As RectangleF = e.MarginBounds
            Dim fix As Single = 1
            If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Not PrintController.IsPreview Then
                e.Graphics.PageUnit = GraphicsUnit.Point
                area = New RectangleF(area.X * 0.72F, area.Y * 0.72F, area.Width * 0.72F, area.Height * 0.72F)
                fix = 0.75F
            End If
            Dim y As Single = area.Top
            Do While index < Paragraphs.Count
                Dim p As Paragraph = Paragraphs(index)
                Dim rest As String = If(p.Text = "", " ", p.Text.Substring(offset))
                If Not fonts.ContainsKey(p.Size) Then fonts(p.Size) = New Font("Times New Roman", p.Size * fix)
                Dim f As Font = fonts(p.Size)
                Using fmt As New StringFormat(StringFormatFlags.LineLimit)
                    If p.Center Then fmt.Alignment = StringAlignment.Center
                    Dim fitted, lines As Integer
                    Dim size As SizeF = e.Graphics.MeasureString(rest, f, New SizeF(area.Width, area.Bottom - y), fmt, fitted, lines)
                    If fitted = 0 Then
                        ' Not one line fits: next page, or skip it if even an empty page cannot hold it.
                        If y = area.Top Then index += 1 : offset = 0 : Continue Do
                        Exit Do
                    End If
                    e.Graphics.DrawString(rest.Substring(0, fitted), f, Brushes.Black, New RectangleF(area.Left, y, area.Width, area.Bottom - y), fmt)
                    y += size.Height + area.Height / 300
                    If fitted < rest.Length Then
                        offset += fitted
                        Exit Do
                    End If
                End Using
                index += 1
                offset = 0
            Loop
            e.HasMorePages = index < Paragraphs.Count
        End Sub
    End Class
End Namespace
