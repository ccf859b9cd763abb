' Stand-in for Microsoft Word through Office interop (Microsoft.Office.Interop.Word).
' Only what Print's handlers call: open a .docx, replace text in its main story, save it as .docx,
' or as PDF through LibreOffice (soffice --headless --convert-to pdf).
Imports System.Diagnostics
Imports System.IO.Compression
Imports System.Xml.Linq

Namespace Microsoft.Office.Interop.Word

    Public Enum WdReplace
        wdReplaceAll = 2
    End Enum

    Public Enum WdFindWrap
        wdFindContinue = 1
    End Enum

    Public Enum WdSaveFormat
        wdFormatPDF = 17
    End Enum

    Public Class Application
        Public Property Visible As Boolean
        Public ReadOnly Property Documents As Documents
        Public Property ActiveDocument As Document

        Public Sub New()
            Documents = New Documents(Me)
        End Sub

        Public Sub Quit(Optional SaveChanges As Object = Nothing)
            ActiveDocument = Nothing
        End Sub
    End Class

    Public Class Documents
        Private ReadOnly app As Application

        Friend Sub New(app As Application)
            Me.app = app
        End Sub

        ' The package is read whole into memory; word/document.xml is kept as XML to edit.
        Public Function Open(FileName As Object) As Document
            Dim doc As New Document()
            Using zip As New ZipArchive(New MemoryStream(File.ReadAllBytes(CStr(FileName))), ZipArchiveMode.Read)
                For Each entry In zip.Entries
                    Using s = entry.Open(), m As New MemoryStream()
                        s.CopyTo(m)
                        doc.Parts(entry.FullName) = m.ToArray()
                    End Using
                Next
            End Using
            doc.Xml = XDocument.Load(New MemoryStream(doc.Parts("word/document.xml")), LoadOptions.PreserveWhitespace)
            app.ActiveDocument = doc
            Return doc
        End Function
    End Class

    Public Class Document
        Friend ReadOnly Parts As New Dictionary(Of String, Byte())
        Friend Xml As XDocument

        Public ReadOnly Property Content As Range
            Get
                Return New Range(Me)
            End Get
        End Property

        Public Sub SaveAs(FileName As Object, Optional FileFormat As Object = Nothing)
            If FileFormat IsNot Nothing AndAlso CInt(FileFormat) = WdSaveFormat.wdFormatPDF Then
                ' LibreOffice gets a temporary copy, so the asked path (Windows-style) never goes
                ' to the outside process; System.IO moves the result there.
                Dim dir As String = Path.Combine(Path.GetTempPath(), "word-" & Guid.NewGuid().ToString("N"))
                Directory.CreateDirectory(dir)
                Try
                    Dim docx As String = Path.Combine(dir, "doc.docx")
                    WriteDocx(docx)
                    Dim p As New Process()
                    p.StartInfo.FileName = "soffice"
                    p.StartInfo.Arguments = "-env:UserInstallation=file://" & dir & "/profile --headless --convert-to pdf --outdir """ & dir & """ """ & docx & """"
                    p.StartInfo.UseShellExecute = False
                    p.StartInfo.RedirectStandardOutput = True
                    p.StartInfo.RedirectStandardError = True
                    p.Start()
                    p.StandardOutput.ReadToEnd()
                    p.StandardError.ReadToEnd()
                    p.WaitForExit()
                    Dim pdf As String = Path.Combine(dir, "doc.pdf")
                    If Not File.Exists(pdf) Then Throw New IOException("soffice did not convert " & CStr(FileName))
                    File.Copy(pdf, CStr(FileName), True)
                Finally
                    Directory.Delete(dir, True)
                End Try
            Else
                WriteDocx(CStr(FileName))
            End If
        End Sub

        Public Sub Close()
        End Sub

        Private Sub WriteDocx(fileName As String)
            Using m As New MemoryStream()
                Xml.Save(m, SaveOptions.DisableFormatting)
                Parts("word/document.xml") = m.ToArray()
            End Using
            Using fs As New FileStream(fileName, FileMode.Create), zip As New ZipArchive(fs, ZipArchiveMode.Create)
                For Each part In Parts
                    Using s = zip.CreateEntry(part.Key).Open()
                        s.Write(part.Value, 0, part.Value.Length)
                    End Using
                Next
            End Using
        End Sub
    End Class

    Public Class Range
        Public ReadOnly Property Find As Find

        Friend Sub New(doc As Document)
            Find = New Find(doc)
        End Sub
    End Class

    Public Class Find
        Private Shared ReadOnly W As XNamespace = "http://schemas.openxmlformats.org/wordprocessingml/2006/main"
        Private ReadOnly doc As Document

        Friend Sub New(doc As Document)
            Me.doc = doc
        End Sub

        ' Looks for FindText in each paragraph's text (its w:t runs joined). Without Replace it
        ' tells whether the text is there; with wdReplaceAll it replaces every match left to
        ' right without rescanning the inserted text, as Word does ("    " -> "  " for "  " -> " "),
        ' and tells whether anything was replaced.
        Public Function Execute(Optional FindText As Object = Nothing, Optional ReplaceWith As Object = Nothing,
                                Optional Replace As Object = Nothing, Optional Wrap As Object = Nothing) As Boolean
            Dim what As String = CStr(FindText)
            If String.IsNullOrEmpty(what) Then Return False
            Dim replaceAll As Boolean = Replace IsNot Nothing AndAlso CInt(Replace) = WdReplace.wdReplaceAll
            Dim withText As String = If(ReplaceWith Is Nothing, "", CStr(ReplaceWith))
            Dim found As Boolean = False
            For Each p In doc.Xml.Descendants(W + "p")
                Dim ts As List(Of XElement) = p.Descendants(W + "t").Where(Function(t) t.Ancestors(W + "p").First() Is p).ToList()
                If ts.Count = 0 Then Continue For
                Dim start As Integer = 0
                Do
                    Dim text As String = String.Concat(ts.Select(Function(t) t.Value))
                    Dim at As Integer = text.IndexOf(what, start, StringComparison.Ordinal)
                    If at < 0 Then Exit Do
                    found = True
                    If Not replaceAll Then Return True
                    ' The match may span runs: the run where it begins takes the new text, the
                    ' rest of the match is cut from the runs that follow.
                    Dim pos As Integer = 0, left As Integer = what.Length, first As Boolean = True
                    For Each t In ts
                        Dim v As String = t.Value
                        Dim s As Integer = Math.Max(at - pos, 0)
                        If left > 0 AndAlso at < pos + v.Length AndAlso s < v.Length Then
                            Dim n As Integer = Math.Min(left, v.Length - s)
                            t.Value = v.Substring(0, s) & If(first, withText, "") & v.Substring(s + n)
                            t.SetAttributeValue(XNamespace.Xml + "space", "preserve")
                            first = False
                            left -= n
                        End If
                        pos += v.Length
                    Next
                    start = at + withText.Length
                Loop
            Next
            Return found
        End Function
    End Class

End Namespace
