''' <summary>
''' Tests the journal of 2008/01 for store 1, register 1, which Journal() builds once. They cover
''' the raw test file, its append into the tab-separated .JNL file, searches by day and slip range,
''' and the messages each step shows. MakeIndexTests reaches the private MakeIndex, AppendJanal and
''' mlngKey by reflection. All tests share that folder and the JanalView.LOG file, so the log checks
''' read its last line.
''' </summary>
Public Class JournalTests

    <Fact>
    Public Sub MakeTestDataWritesThirtyDaysOfSlips()
        Dim strRaw = Path.Combine(Journal(), "0801123456-REN-JANAL.TXT")
        Dim lines = File.ReadAllLines(strRaw)
        ' The first line holds day, store, register, slip and line as one fixed-width run, split
        ' apart in AppendSavesTabbedLinesOnce. The last line starts with day 30.
        Assert.Equal(60000, lines.Length)
        Assert.Equal("20080101000010010000000100101内容20080101000010010000000100101です--", lines(0))
        Assert.StartsWith("200801300000100100029200010", lines.Last)
    End Sub

    <Fact>
    Public Sub SearchKeepsDayAndSlipRangeInKeyOrder()
        Using frm = Search("01", "02", "198", "1002")
            Dim lines = Rows()
            ' Rows 0 to 31 belong to day 1 and rows 32 to 53 to day 2, and within each day the
            ' rows follow slip and line order.
            Assert.Equal(54, lines.Count)
            Assert.Equal(54, frm.DataGridView1.Rows.Count)
            Assert.StartsWith("20080101  00001  001  00000198  001  01  内容", lines(0))
            ' A row with the next slip's key and empty text separates slip 198 from slip 199, so
            ' slip 198 fills rows 0 to 9.
            Assert.Equal("20080101  00001  001  00000199  001  01    ", lines(10))
            Assert.StartsWith("20080101  00001  001  00000199  001  01  内容", lines(11))
            Assert.StartsWith("20080102  00001  001  00001001  001  01  ", lines(32))
            Assert.StartsWith("20080102  00001  001  00001002  010  01  内容", lines(53))
            Assert.Equal("検索対象ﾌｧｲﾙ： 200801-K1T00001R001.JNL", frm.lblMessage.Text)
            ' gstrDate keeps the searched month and days for the report header.
            Assert.Equal("2008年01月  01日 ～ 02日", JanalView.gstrDate)
        End Using
    End Sub

    <Fact>
    Public Sub SearchMessages()
        Using frm = OpenForm("")
            Assert.Equal({"ジャーナルファイルのフォルダを選択してください。"}, Answer(AddressOf frm.btn11.PerformClick))
            frm.lblDir.Text = Journal()
            frm.txtYYYYMM.Text = "2008/01"
            frm.txtTenpo.Text = "2"
            ' The file name is built from the month, store and register, and this folder has no
            ' file for store 2.
            Assert.Equal({"ファイル  " + Journal() + "\200801-K1T00002R001.JNL がありません"}, Answer(AddressOf frm.btn11.PerformClick))
            frm.txtTenpo.Text = "1"
            frm.txtDenp.Text = "300"
            frm.txtDenpEnd.Text = "999"
            Assert.Equal({"該当のジャーナルは在りません"}, Answer(AddressOf frm.btn11.PerformClick))
            ' A short line stops the search with its error, and the form can search again.
            frm.lblDir.Text = NewFolder()
            File.WriteAllLines(Path.Combine(frm.lblDir.Text, "200801-K1T00001R001.JNL"), {"2008010"})
            Dim messages = Answer(AddressOf frm.btn11.PerformClick)
            ' The first message names the file and then its error, and the second is the usual
            ' not-found message, so a failed read ends like a search with no match.
            Assert.StartsWith(frm.lblDir.Text + "\200801-K1T00001R001.JNL  ", messages(0))
            Assert.Equal("該当のジャーナルは在りません", messages(1))
            Assert.True(frm.btn11.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheGrid()
        Using frm = Search("01", "01", "1", "1")
            Assert.Equal(10, frm.DataGridView1.Rows.Count)
            frm.btn03.PerformClick()
            Assert.Equal(0, frm.DataGridView1.Rows.Count)
            Assert.Equal("", frm.lblMessage.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        ' No Using is needed, because btn01 closes and disposes the form itself.
        Dim frm = OpenForm("")
        frm.btn01.PerformClick()
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub MakeTestDataNeedsTheFolder()
        Using frm = OpenForm(Path.Combine(Journal(), "none"))
            frm.txtYYYYMM.Text = "2008/01"
            Assert.Equal({"ディレクトリ " + frm.lblDir.Text + " がありません"}, Answer(AddressOf frm.btnMakeJanal.PerformClick))
        End Using
    End Sub

    <Fact>
    Public Sub AppendSavesTabbedLinesOnce()
        Dim strSaved = Path.Combine(Journal(), "200801-K1T00001R001.JNL")
        Dim lines = File.ReadAllLines(strSaved)
        Assert.Equal(60000, lines.Length)
        Assert.Equal("20080101" + vbTab + "00001" + vbTab + "001" + vbTab + "00000001" + vbTab + "001" + vbTab + "01" + vbTab +
                     "内容20080101000010010000000100101です--", lines(0))
        Dim strLog = Path.Combine(Application.StartupPath, "JanalView.LOG")
        Assert.Contains("○Append Success " + Journal() + "\0801123456-REN-JANAL.TXT 件数 = 60000", File.ReadAllText(strLog))
        Using frm = OpenForm(Journal())
            frm.txtYYYYMM.Text = "2008/01"
            frm.btnAppend.PerformClick()
        End Using
        ' A second append of the same raw file adds no line and logs a count of 0.
        Assert.Equal(60000, File.ReadAllLines(strSaved).Length)
        Assert.EndsWith("件数 = 0", File.ReadAllLines(strLog).Last)
    End Sub
End Class

Public Class MakeIndexTests

    ''' <summary>
    ''' Reads the private key array mlngKey that MakeIndex fills.
    ''' </summary>
    Private Shared Function Keys(ByVal frm As JanalView.frmJanalView) As Long()
        Return frm.GetType.GetField("mlngKey", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)
    End Function

    <Fact>
    Public Sub IndexHoldsDaySlipAndLineSorted()
        Dim strFile = Path.Combine(NewFolder(), "200801-K1T00001R001.JNL")
        Using frm = OpenForm("")
            Assert.Equal(0, CallPrivate(frm, "MakeIndex", strFile))
            Assert.Empty(Keys(frm))
            File.WriteAllLines(strFile, {
                "20080102" + vbTab + "00001" + vbTab + "001" + vbTab + "00001001" + vbTab + "002" + vbTab + "01" + vbTab + "内容 2 の 2 行目 ........................................",
                "20080101" + vbTab + "00001" + vbTab + "001" + vbTab + "00000005" + vbTab + "010" + vbTab + "01" + vbTab + "内容 1 の 10 行目 ......................................."})
            Assert.Equal(0, CallPrivate(frm, "MakeIndex", strFile))
            Assert.Equal({100000005010L, 200001001002L}, Keys(frm))
        End Using
    End Sub

    ' A file of more lines than its length \ 77 gives slots for fails, and the failure is logged.
    <Fact>
    Public Sub IndexFailsWhenLinesOutnumberSlots()
        Dim strFile = Path.Combine(NewFolder(), "200801-K1T00001R001.JNL")
        ' Each line is 36 characters, so with one- or two-byte line ends the file is at most 114
        ' bytes, and 114 \ 77 gives 1 slot for 3 lines.
        File.WriteAllLines(strFile, Enumerable.Repeat("20080101" + vbTab + "00001" + vbTab + "001" + vbTab + "00000001" + vbTab + "001" + vbTab + "01" + vbTab + "x", 3))
        Dim strLog = Path.Combine(Application.StartupPath, "JanalView.LOG")
        Using frm = OpenForm("")
            Assert.Equal(-2, CallPrivate(frm, "MakeIndex", strFile))
            Assert.Contains("■MakeIndex Failure " + strFile, File.ReadAllLines(strLog).Last)
            ' The append into that file fails, with no success logged.
            Dim strRaw = Path.Combine(Path.GetDirectoryName(strFile), "0801123456-REN-JANAL.TXT")
            File.WriteAllLines(strRaw, {"20080101000010010000000200101内容"})
            Assert.False(CallPrivate(frm, "AppendJanal", strRaw, Path.GetDirectoryName(strFile), "1"))
        End Using
        ' The log's last line is still the index failure, so the failed append logged no success.
        Assert.Contains("■MakeIndex Failure ", File.ReadAllLines(strLog).Last)
    End Sub
End Class
