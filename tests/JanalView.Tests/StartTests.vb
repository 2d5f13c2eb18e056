''' <summary>
''' Checks the main form's start-up state, that a folder chosen through btnDir persists in the
''' settings and shows on a new form, and the return codes of the private fncReadIni. gdtbData is
''' shared state, so each form built directly gets an empty table first.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartPresetsTheSearch()
        JanalView.gdtbData = New DataTable
        Using frm As New JanalView.frmJanalView
            frm.Show()
            Assert.Equal("JanalView  Ver " + frm.ProductVersion, frm.Text)
            ' Expected presets: company, store, register and slip-start 1, the current month as
            ' yyyy/MM, both days 01, slip-end 99999999.
            Assert.Equal({"1", Today.ToString("yyyy/MM"), "01", "01", "1", "1", "1", "99999999"},
                         {frm.txtKaisya.Text, frm.txtYYYYMM.Text, frm.txtDayFrom.Text, frm.txtDayTo.Text,
                          frm.txtTenpo.Text, frm.txtReg.Text, frm.txtDenp.Text, frm.txtDenpEnd.Text})
            Assert.Equal(JanalView.My.MySettings.Default.DirJanal, frm.lblDir.Text)
            Assert.False(frm.pnlDebug.Visible)
            Assert.True(frm.pnlMask.Right < frm.DataGridView1.Right)
        End Using
    End Sub

    <Fact>
    Public Sub ChosenFolderIsKeptInTheSettings()
        Dim strFolder = NewFolder()
        Using frm = OpenForm(strFolder)
            ' The callback clicks the folder dialog's button labelled OK, accepting the folder.
            Answer(AddressOf frm.btnDir.PerformClick,
                   Sub(dlg) dlg.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick())
            Assert.Equal(strFolder, JanalView.My.MySettings.Default.DirJanal)
        End Using
        JanalView.gdtbData = New DataTable
        ' A fresh form, built after the first is disposed, shows that lblDir is loaded from the
        ' saved setting.
        Using frm As New JanalView.frmJanalView
            frm.Show()
            Assert.Equal(strFolder, frm.lblDir.Text)
        End Using
    End Sub

    ' The per-user XML of a terminal-server session, in Shift_JIS.
    <Fact>
    Public Sub ReadIniReadsThePerUserXml()
        Dim strUser = SystemInformation.UserName
        ' Dots in the user name become underscores in the folder name.
        Dim strDir = Path.Combine(Application.StartupPath, "LocalUser", strUser.Replace(".", "_"), "INI", "端末設定")
        Dim strFile = Path.Combine(strDir, "初期設定_" + strUser + ".Xml")
        Directory.CreateDirectory(strDir)
        File.Delete(strFile)
        Using frm = OpenForm("")
            ' With the file deleted, fncReadIni returns -1.
            Assert.Equal(-1, CallPrivate(frm, "fncReadIni"))
            File.WriteAllText(strFile, "<?xml version=""1.0"" encoding=""Shift_JIS""?>" + vbNewLine +
                              "<XmlData><Xml会社>7</Xml会社><Xml店舗>12</Xml店舗></XmlData>", Text.Encoding.GetEncoding("Shift_JIS"))
            Assert.Equal(0, CallPrivate(frm, "fncReadIni"))
            ' Field read through reflection and then used late-bound.
            Dim ini = frm.GetType.GetField("mudt初期設定Ini", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)
            Assert.Equal("7", ini.Xml会社)
            Assert.Equal("12", ini.Xml店舗)
            ' An unclosed root element makes fncReadIni return -2.
            File.WriteAllText(strFile, "<XmlData>")
            Assert.Equal(-2, CallPrivate(frm, "fncReadIni"))
        End Using
        File.Delete(strFile)
    End Sub
End Class
