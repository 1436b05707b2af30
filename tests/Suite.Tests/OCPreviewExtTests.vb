Imports System.IO
Imports System.IO.Compression
Imports Xunit

''' <summary>
''' Each test builds a minimal zip document, hands it to OCPreviewExt.exe through the Temporary
''' registry values and reads the RTF it writes to ~preview.tmp in the user folder.
''' </summary>
Public Class OCPreviewExtTests
    ' A document is a zip holding one XML part (word/document.xml or content.xml).
    Private Function MakeDoc(name As String, part As String, xml As String) As String
        ' The GUID keeps each temporary file distinct, and the given name, such as ".docx",
        ' supplies the file's extension.
        Dim f = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & name)
        ' Using disposes the writer before the archive, so the entry's text is flushed before the
        ' zip is written.
        Using z = ZipFile.Open(f, ZipArchiveMode.Create), w As New StreamWriter(z.CreateEntry(part).Open())
            w.Write(xml)
        End Using
        Return f
    End Function

    ' Hands the document over as OCEdit does (mode 0) and returns the RTF preview.
    Private Function Preview(doc As String) As String
        Dim home = NewHome(), user = UserDir(home)
        SeedReg(home, "Temporary", "xmldoc_preview", doc)
        SeedReg(home, "Temporary", "xmldoc_preview_mode", "0")
        Assert.True(RunExe(home, "OCPreviewExt.exe", "/xmldoc_preview", 90))
        ' The program is expected to clear the handed-over path once it has read it.
        Assert.True(String.IsNullOrEmpty(ReadReg(home, "Temporary", "xmldoc_preview")))
        Return File.ReadAllText(Path.Combine(user, "~preview.tmp"))
    End Function

    <Fact>
    Public Sub Docx_becomes_an_rtf_preview_with_its_text_and_bold_run()
        Dim rtf = Preview(MakeDoc(".docx", "word/document.xml",
            "<?xml version=""1.0"" encoding=""UTF-8""?>" & vbCrLf &
            "<w:document xmlns:w=""http://schemas.openxmlformats.org/wordprocessingml/2006/main""><w:body>" &
            "<w:p><w:r><w:rPr><w:b/></w:rPr><w:t>Bold words</w:t></w:r></w:p><w:p><w:r><w:t>Plain line</w:t></w:r></w:p><w:p><w:r><w:rPr><w:sz w:val=""40""/></w:rPr><w:t>Large line</w:t></w:r></w:p></w:body></w:document>"))
        Assert.StartsWith("{\rtf", rtf)
        ' The pattern matches the literal control word \b followed by a space or another control
        ' word, with no closing brace before the text, so the bold run must still be inside the
        ' group that set bold.
        Assert.Matches("\\b[ \\\\][^}]*Bold words", rtf)
        Assert.Contains("Plain line", rtf)
        ' w:sz counts half-points and so does RTF's \fs: val 40 must come out as \fs40 before the
        ' text, inside the same group.
        Assert.Matches("\\fs40[ \\][^}]*Large line", rtf)
    End Sub

    <Fact>
    Public Sub Odt_styles_give_the_span_its_font_family_and_colour()
        Dim rtf = Preview(MakeDoc(".odt", "content.xml",
            "<?xml version=""1.0"" encoding=""UTF-8""?>" & vbCrLf &
            "<office:document-content xmlns:office=""urn:oasis:names:tc:opendocument:xmlns:office:1.0"" xmlns:style=""urn:oasis:names:tc:opendocument:xmlns:style:1.0"" xmlns:text=""urn:oasis:names:tc:opendocument:xmlns:text:1.0"" xmlns:fo=""urn:oasis:names:tc:opendocument:xmlns:xsl-fo-compatible:1.0"">" &
            "<office:automatic-styles><style:style style:name=""T1"" style:family=""text""><style:text-properties fo:font-family=""Courier New"" fo:color=""#ff0000"" fo:background-color=""#ffff00"" fo:font-size=""20pt""/></style:style></office:automatic-styles>" &
            "<office:body><office:text><text:p>Start <text:span text:style-name=""T1"">mono red</text:span> end</text:p></office:text></office:body></office:document-content>"))
        Assert.Contains("mono red", rtf)
        ' fo:color #ff0000 must become a colour table entry of 255, 0, 0.
        Assert.Contains("\red255\green0\blue0", rtf)
        ' A font table entry of the form {\f followed by a digit; either name is accepted for the
        ' family Courier New.
        Assert.Matches("\{\\f\d[^}]*(Courier|Mono)", rtf)
        ' fo:font-size 20pt is 40 half-points, so the span's text must follow \fs40 in the same
        ' group.
        Assert.Matches("\\fs40[ \\][^}]*mono red", rtf)
        ' No attribute ending such as "/> may leak from the XML into the preview text.
        Assert.DoesNotContain("""/>", rtf)
    End Sub

    <Fact>
    Public Sub Prepare_exits_and_leaves_an_existing_preview_alone()
        Dim home = NewHome()
        Dim tmp = Path.Combine(UserDir(home), "~preview.tmp")
        File.WriteAllText(tmp, "kept")
        ' /prepare gets a 30 second limit, and the preview written before it must still read
        ' "kept" afterwards.
        Assert.True(RunExe(home, "OCPreviewExt.exe", "/prepare", 30))
        Assert.Equal("kept", File.ReadAllText(tmp))
    End Sub
End Class
