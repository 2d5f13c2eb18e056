''' <summary>
''' Tests the PDF and print buttons on searched journals. Choose answers the layout dialog frmSelect
''' and the save dialog. pdftotext reads the written PDF back, and printing is read from standard
''' output, where each page is written. Both layouts are checked for page count and header lines.
''' </summary>
Public Class ReportTests

    ' Answers the dialogs of btn08 and btn09: the save dialog gets strPdf, or cancel where it is
    ' Nothing; frmSelect gets the layout of intColumns, or cancel where it is 0. The texts that they
    ' showed are kept in shown.
    Private Shared Function Choose(ByVal intColumns As Integer, ByVal strPdf As String, ByVal shown As List(Of String)) As Action(Of Form)
        Return Sub(frm)
                   Dim dlg = TryCast(frm, JanalView.frmSelect)
                   If dlg IsNot Nothing Then
                       shown.Add(dlg.lblMaisuu5.Text + " " + dlg.lblMaisuu3.Text)
                       dlg.rdoTyp3.Checked = (intColumns = 3)
                       If intColumns = 0 Then dlg.btnCancel.PerformClick() Else dlg.btnYes.PerformClick()
                   ElseIf strPdf Is Nothing Then
                       frm.Close()
                   Else
                       ' The save dialog's file name box is the combo proposing a .pdf name, and
                       ' that name is kept before strPdf replaces it.
                       Dim cboName = Controls(frm).OfType(Of ComboBox).First(Function(c) c.Text.EndsWith(".pdf"))
                       shown.Add(cboName.Text)
                       cboName.Text = strPdf
                       Controls(frm).OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
                   End If
               End Sub
    End Function

    Private Shared Function Controls(ByVal ctl As Control) As IEnumerable(Of Control)
        Return ctl.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

    Private Shared Function PdfText(ByVal strPdf As String) As String
        ' -layout keeps the text positions, and - sends the text to standard output.
        Using prc = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ + strPdf + """ -") With {
                                  .UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8})
            Return prc.StandardOutput.ReadToEnd()
        End Using
    End Function

    <Fact>
    Public Sub PdfWritesOnePagePerBusinessDay()
        Dim strPdf = Path.Combine(NewFolder(), "journal.pdf")
        Dim shown As New List(Of String)
        Using frm = Search("01", "02", "198", "1002")
            Answer(AddressOf frm.btn08.PerformClick, Choose(5, strPdf, shown))
        End Using
        ' The proposed name joins month, store, register and the day range, and frmSelect shows an
        ' estimated page count for five and for three columns.
        Assert.Equal({"200801-K1T00001R001-01-02.pdf", "約 1 枚 約 1 枚"}, shown)
        Dim pages = PdfText(strPdf).Split(vbFormFeed)
        ' pdftotext ends each page with a form feed, so two pages split into three parts.
        Assert.Equal(3, pages.Length)
        Assert.Matches("2008年01月 +01日 ～ 02日", pages(0))
        Assert.Matches("店舗 +1 +レジ +1 +伝票No +198 +～ +1002 +営業日 +2008年01月01日", pages(0))
        Assert.Matches("ページ +1 +/ 2", pages(0))
        Assert.Contains("内容20080101000010010000020001001です--", pages(0))
        ' Day 2 starts page 2 because each change of business day begins a new page, and the page
        ' count reads 2 on both pages.
        Assert.Matches("ページ +2 +/ 2(.|\n)*営業日 +2008年01月02日", pages(1))
        Assert.Contains("内容20080102000010010000100201001です--", pages(1))
    End Sub

    <Fact>
    Public Sub PdfCancelWritesNothing()
        Dim strFolder = NewFolder()
        Dim shown As New List(Of String)
        Using frm = Search("01", "01", "1", "1")
            ' Neither a cancel in frmSelect nor a closed save dialog writes a file.
            Answer(AddressOf frm.btn08.PerformClick, Choose(0, Path.Combine(strFolder, "none.pdf"), shown))
            Answer(AddressOf frm.btn08.PerformClick, Choose(5, Nothing, shown))
            Assert.Equal({"200801-K1T00001R001-01-01.pdf", "約 1 枚 約 1 枚"}, shown)
            Assert.Empty(Directory.GetFiles(strFolder))
            ' After btn03 clears the data, both buttons stop with the same warning.
            frm.btn03.PerformClick()
            Assert.Equal({"データが抽出されていません。"}, Answer(AddressOf frm.btn08.PerformClick))
            Assert.Equal({"データが抽出されていません。"}, Answer(AddressOf frm.btn09.PerformClick))
        End Using
    End Sub

    <Fact>
    Public Sub EmptyReportHasOnlyTheHeader()
        ' gdtbData is shared by all tests, so an empty table is set before the report reads it.
        JanalView.gdtbData = New DataTable
        Dim rpt As New JanalView.rptJanal5
        rpt.Run()
        Assert.Single(rpt.Document.Pages)
    End Sub

    ' 48 slips of day 1 are 527 rows: one page in 5 columns, three in 3 columns.
    <Theory>
    <InlineData(5, 1)>
    <InlineData(3, 3)>
    Public Sub PrintWritesTheChosenLayout(ByVal intColumns As Integer, ByVal intPages As Integer)
        Dim shown As New List(Of String)
        Dim printed As New StringWriter
        Dim stdout = Console.Out
        Using frm = Search("01", "01", "1", "48")
            ' Console output is swapped only around the click, so only the printed pages are
            ' captured.
            Console.SetOut(printed)
            Try
                Answer(AddressOf frm.btn09.PerformClick, Choose(intColumns, "", shown))
            Finally
                Console.SetOut(stdout)
            End Try
        End Using
        ' The estimate for 527 rows is one page in five columns and three in three columns,
        ' matching intPages.
        Assert.Equal({"約 1 枚 約 3 枚"}, shown)
        Dim lines = printed.ToString.Split(vbLf)
        Assert.Equal(intPages, lines.Count(Function(l) l.StartsWith("=== Page ")))
        ' Texts that share a top print on one line joined by two spaces, so the header's labels
        ' and values appear as one line.
        Assert.Contains("店舗  1  レジ  1  伝票No  1  ～  48  営業日  2008年01月01日", lines)
        ' The separator row before slip 2 prints blank beside the other columns' lines.
        Assert.Matches("^ +内容", lines.First(Function(l) l.StartsWith("   ")))
    End Sub
End Class
