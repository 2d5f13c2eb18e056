' Searches saved journal files, each holding one year-month for a company, shop and register, and
' sends the lines it finds to a PDF file or a printer. A search builds the file name from the form
' fields. DisplayData then reads that file line by line into the shared table gdtbData, keeping
' only lines whose day and slip number fall in the form's ranges. The grid shows the table's view
' sorted by a 27-character key. The PDF and print handlers run a report chosen by gblnTyp5, after
' the search has stored its criteria in the gstr globals. A separate append path copies lines from
' a flat source file into the matching saved journals, skipping lines already there by checking a
' sorted key array built by MakeIndex, and Write_Log records the outcome.
Imports System.IO
Imports System.Text
Imports System.Xml.Serialization

Public Class frmJanalView

    Structure Index
        Dim lngKey As Long
        Dim intRecNum As Integer
    End Structure

    Public Structure XmlData
        Dim Xml会社 As String
        Dim Xml店舗 As String
    End Structure

    ''' <summary>
    ''' Filled by fncReadIni; Load reads only the company field from it, and only in a terminal
    ''' server session.
    ''' </summary>
    Private mudt初期設定Ini As XmlData
    Private mudtIndex() As Index    'インデックス領域

    Private mlngKey() As Long

    Dim mstrSerchFile As String = ""
    ''' <summary>
    ''' Default PDF file name, set by each search in btn11_Click and used by btn08_Click; empty
    ''' until the first search.
    ''' </summary>
    Dim mstrPdfFile As String = ""

    ''' <summary>
    ''' Bytes per saved record assumed by MakeIndex when it sizes mlngKey from the file length.
    ''' </summary>
    Private Const C_RecSize_JANAL As Long = 77
    ''' <summary>
    ''' Column header spaced to line up with the fixed-width fields of a displayed line; applied in
    ''' Load and again whenever Init_DataGridView rebuilds the columns.
    ''' </summary>
    Private Const C_HeddaText As String = _
"    日付          店舗      ﾚｼﾞNo      伝票No      行No    区分                                       明   細"

    ''' <summary>
    ''' Sets default field values, adapts the layout to the command line, adds the two columns of
    ''' gdtbData and chooses local or remote folder mode.
    ''' </summary>
    Private Sub frmJanalView_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim strCommand As String

        With Me
            ' KeyPreview lets frmJanalView_KeyDown see function keys before the focused text box
            ' does.
            .KeyPreview = True
            .Text = .ProductName & "  Ver " & .ProductVersion
        End With
        With Me
            .txtKaisya.Text = "1"
            .txtYYYYMM.Text = Today.ToString("yyyy/MM")
            .txtDayFrom.Text = "01"
            .txtDayTo.Text = "01"
            .txtTenpo.Text = "1"
            .txtReg.Text = "1"
            .txtDenp.Text = "1"
            .txtDenpEnd.Text = "99999999"
            .lblMessage.Text = ""
        End With
        With Me
            .btn01.BackColor = Color.LightCoral
            .btn01.ForeColor = Color.Black
            .btn03.BackColor = Color.LightPink
            .btn03.ForeColor = Color.Red
            .btn11.BackColor = Color.LightGray
            .btn11.ForeColor = Color.DarkGreen
        End With

        ' /ALL and /TEST, in any case since the text is upper-cased, widen the form and shift
        ' pnlMask right past the grid; /TEST also shows pnlDebug. Any other argument keeps the
        ' normal layout.
        strCommand = Command().ToUpper
        If strCommand = "/ALL" Or strCommand = "/TEST" Then
            Me.Left = 2
            Me.Width = Me.Width + (Me.pnlMask.Width - 28)
            Me.pnlFP.Width = Me.Width - 6
            Me.pnlMask.Left = Me.pnlMask.Left + (Me.DataGridView1.Width + 10)
            If strCommand = "/TEST" Then
                Me.pnlDebug.Visible = True
            End If
        End If

        gdtbData.Columns.Add("1GYO", GetType(System.String))
        gdtbData.Columns.Add("Key", GetType(System.String))
        ' Sorting the default view by Key shows rows in date, shop, register, slip and line order
        ' rather than file order.
        gdtbData.DefaultView.Sort = "Key"
        With Me.DataGridView1
            .Columns(0).HeaderText = C_HeddaText
        End With

        ' In a remote session the folder is fixed per company and hidden by giving it its back
        ' color, the folder button is hidden and the company field is locked. btn08_Click tests
        ' btnDir.Visible to choose the remote save path. If fncReadIni returns anything but 0, the
        ' company stays blank.
        If SystemInformation.TerminalServerSession = True Then
            Me.txtKaisya.Text = ""
            If fncReadIni() = 0 Then
                Me.txtKaisya.Text = Trim(mudt初期設定Ini.Xml会社)
            End If
            Me.lblDir.Text = "C:\Janal\Kaisya" + Me.txtKaisya.Text
            Me.lblDir.ForeColor = Me.lblDir.BackColor
            Me.Label5.Visible = False
            Me.btnDir.Visible = False
            Me.txtKaisya.Enabled = False
        Else
            ' Locally the folder comes from user settings, which btnDir_Click updates.
            Me.lblDir.Text = My.Settings.DirJanal
        End If

    End Sub

    Private Sub frmJanalView_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

    End Sub

    Private Sub frmJanalView_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    ''' <summary>
    ''' Unbinds the grid and, only when it has no columns, adds Col1 bound to 1GYO and a hidden Key
    ''' column; existing columns are left as they are.
    ''' </summary>
    Private Sub Init_DataGridView()
        Me.DataGridView1.DataSource = Nothing
        If Me.DataGridView1.Columns.Count = 0 Then
            Me.DataGridView1.Columns.AddRange(New DataGridViewColumn() {Me.Col1})
            With Me.Col1
                .DataPropertyName = "1GYO"
                .HeaderText = C_HeddaText
                .Name = "Col1"
                .Width = 660
            End With
            Me.DataGridView1.Columns.AddRange(New DataGridViewColumn() {Me.Key})
            With Me.Key
                .DataPropertyName = "Key"
                .HeaderText = "Key"
                .Name = "Key"
                .Width = 300
                .Visible = False
            End With
        End If
        Me.DataGridView1.Refresh()
    End Sub

    ''' <summary>
    ''' Function keys run the same handlers as the buttons: F1 close, F3 clear, F8 PDF, F9 print,
    ''' F11 search.
    ''' </summary>
    Private Sub frmJanalView_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1    '終了
                btn01_Click(sender, e)
            Case Keys.F3    '消去
                btn03_Click(sender, e)
            Case Keys.F8   'PDF
                btn08_Click(sender, e)
            Case Keys.F9   '印刷
                btn09_Click(sender, e)
            Case Keys.F11
                btn11_Click(sender, e)
        End Select
    End Sub

    Private Sub btnDir_Click(sender As System.Object, e As System.EventArgs) Handles btnDir.Click
        Dim strFolder As String = ""

        ' The dialog result is not checked; whatever path the dialog holds when it closes is
        ' taken, so only an empty path leaves the folder unchanged.
        With Me.FolderBrowserDialog1
            If Directory.Exists(Me.lblDir.Text) Then
                .SelectedPath = Me.lblDir.Text
            End If
            .ShowDialog()
            strFolder = .SelectedPath
        End With

        If Trim(strFolder) <> "" Then
            Me.lblDir.Text = strFolder
            ' Saved to user settings so the next local start opens the same folder.
            My.Settings.DirJanal = Me.lblDir.Text
        End If
    End Sub

    Private Sub btn01_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn01.Click
        Me.Close()
    End Sub
    Private Sub btn03_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn03.Click
        ' Clears the shared table and unbinds the grid, so the PDF and print handlers see zero
        ' rows until the next search.
        gdtbData.Rows.Clear()
        Init_DataGridView()
        Me.lblMessage.Text = ""
        Me.txtYYYYMM.Focus()
    End Sub

    Private Sub btn08_Click(sender As System.Object, e As System.EventArgs) Handles btn08.Click
        Dim Dlg As frmSelect
        Dim intMaisuu As Integer

        ' The row count of the bound grid is the number of lines from the last search, separator
        ' rows included.
        If Me.DataGridView1.Rows.Count = 0 Then
            MessageBox.Show("データが抽出されていません。", "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Load hides btnDir only in a remote session, so this branch is the local one.
        If Me.btnDir.Visible = True Then    ' フラバ
            With SaveFileDialog1
                .Title = "ＰＤＦファイルへの保存"
                .Filter = "PDF ﾌｧｲﾙ|*.pdf"
                .FileName = mstrPdfFile
                If .ShowDialog() <> Windows.Forms.DialogResult.OK Then
                    ' A cancelled dialog clears FileName, which makes the export block below be
                    ' skipped.
                    .FileName = ""
                End If
            End With
            Me.Refresh()
        Else        ' ﾘﾓｯﾄ
            ' tsclient is the remote desktop share of the client's drives, so the PDF lands on the
            ' user's own PC under the default name.
            Dim strClientDir As String = "\\tsclient\c\MATE_DATA\"
            If Directory.Exists(strClientDir) Then
                SaveFileDialog1.FileName = strClientDir + mstrPdfFile
            Else
                MessageBox.Show("ご使用のＰＣに必要なフォルダ (C:\MATE_DATA)が見つかりません。", "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If
        If SaveFileDialog1.FileName <> "" Then
            Dlg = New frmSelect
            ' Estimated page counts for both layouts, rounded up. With 1000 rows, 1000 \ 530 = 1
            ' remainder 470, giving 2 pages; 1000 \ 195 = 5 remainder 25, giving 6 pages.
            intMaisuu = Me.DataGridView1.Rows.Count \ 530
            If 0 < Me.DataGridView1.Rows.Count Mod 530 Then intMaisuu += 1
            Dlg.lblMaisuu5.Text = "約 " + intMaisuu.ToString + " 枚"
            intMaisuu = Me.DataGridView1.Rows.Count \ 195
            If 0 < Me.DataGridView1.Rows.Count Mod 195 Then intMaisuu += 1
            Dlg.lblMaisuu3.Text = "約 " + intMaisuu.ToString + " 枚"

            Dlg.ShowDialog()
            Dlg.Dispose()
            ' Only a Yes result from frmSelect goes on to build the report.
            If Dlg.DialogResult <> Windows.Forms.DialogResult.Yes Then
                Me.Refresh()
                Exit Sub
            End If
            Me.Refresh()

            Dim Rpt As DataDynamics.ActiveReports.ActiveReport
            ' gblnTyp5 picks the report class; Run builds the pages before PdfExport1 writes them
            ' to the chosen file.
            If gblnTyp5 = True Then
                Rpt = New rptJanal5
            Else
                Rpt = New rptJanal3
            End If
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Me.lblMessage.Text = "ＰＤＦファイル作成中・・・" + vbNewLine + "    しばらくお待ちください"
            Me.lblMessage.Refresh()

            Rpt.Run()
            Me.PdfExport1.Export(Rpt.Document, Me.SaveFileDialog1.FileName)

            Application.DoEvents()
            Me.lblMessage.Text = ""
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Me.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Same row check, page estimate and report choice as btn08_Click, but the built document goes
    ''' to the printer instead of a file.
    ''' </summary>
    Private Sub btn09_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn09.Click
        Dim Dlg As frmSelect
        Dim intMaisuu As Integer

        If Me.DataGridView1.Rows.Count = 0 Then
            MessageBox.Show("データが抽出されていません。", "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dlg = New frmSelect
        intMaisuu = Me.DataGridView1.Rows.Count \ 530
        If 0 < Me.DataGridView1.Rows.Count Mod 530 Then intMaisuu += 1
        Dlg.lblMaisuu5.Text = "約 " + intMaisuu.ToString + " 枚"
        intMaisuu = Me.DataGridView1.Rows.Count \ 195
        If 0 < Me.DataGridView1.Rows.Count Mod 195 Then intMaisuu += 1
        Dlg.lblMaisuu3.Text = "約 " + intMaisuu.ToString + " 枚"

        Dlg.ShowDialog()
        Dlg.Dispose()
        If Dlg.DialogResult <> Windows.Forms.DialogResult.Yes Then
            Me.Refresh()
            Exit Sub
        End If
        Me.Refresh()

        Dim Rpt As DataDynamics.ActiveReports.ActiveReport
        If gblnTyp5 = True Then
            Rpt = New rptJanal5
        Else
            Rpt = New rptJanal3
        End If

        Rpt.Run(False)
        Rpt.Document.Print(True, True, False)

    End Sub

    ''' <summary>
    ''' Builds the journal file name from the form, checks that the file exists, loads matching
    ''' lines with DisplayData, then copies the criteria into globals.
    ''' </summary>
    Private Sub btn11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn11.Click
        Dim Frm As frmMessage
        Dim strDate, strKey, strFrom, strTo, strFileName, strFileName1 As String

        strFileName = ""
        strFileName1 = ""
        strDate = ""
        strKey = ""

        ' Val reads the digits left after removing the slash, and ToString pads them to six
        ' digits, giving the year-month prefix of the file name.
        Dim dblYYYYMM As Double = Val(Me.txtYYYYMM.Text.Replace("/", ""))
        Dim strYYYYMM As String = dblYYYYMM.ToString("000000")
        Dim dblFrom As Double = Val(Me.txtDayFrom.Text)
        strFrom = dblFrom.ToString("00")
        Dim dblTo As Double = Val(Me.txtDayTo.Text)
        strTo = dblTo.ToString("00")

        If Me.lblDir.Text.Length = 0 Then   ' フォルダのサイズ=0 ならば RETURN
            MessageBox.Show("ジャーナルファイルのフォルダを選択してください。", "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Name pattern shared with AppendJanal: year-month, then -K and the company as typed, T
        ' and the shop padded to five digits, R and the register padded to three. Company 1, shop
        ' 1 and register 1 give <yyyyMM>-K1T00001R001.JNL. CInt throws on non-numeric shop or
        ' register text.
        strFileName = strYYYYMM + "-K" + Me.txtKaisya.Text + "T" + CInt(Me.txtTenpo.Text).ToString("00000") + "R" + CInt(Me.txtReg.Text).ToString("000") + ".JNL"
        ' The PDF name uses the day fields as typed, so days 01 to 15 give a name ending in
        ' R001-01-15.pdf.
        Me.mstrPdfFile = strFileName.Replace(".JNL", "") + "-" + Me.txtDayFrom.Text + "-" + Me.txtDayTo.Text + ".pdf"
        strFileName1 = Me.lblDir.Text + "\" + strFileName
        If Not File.Exists(strFileName1) Then
            MessageBox.Show("ファイル  " + strFileName1 + " がありません", "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Disabling the button blocks a second search while this one runs.
        Me.btn11.Enabled = False
        Me.lblMessage.Text = "検索中 ･･･   対象ﾌｧｲﾙ： " + strFileName
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.lblMessage.Refresh()

        Frm = New frmMessage
        Frm.lblMessage.Text = "該当ジャーナル検索中・・・"
        Frm.Show()
        Frm.Refresh()

        ' Read errors are shown with the file name. The grid is bound only after a full read, so a
        ' failed read leaves it unbound.
        Try
            DisplayData(strFileName1)
        Catch ex As Exception
            MessageBox.Show(strFileName1 + "  " + ex.Message, "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        Frm.Close()
        Frm = Nothing
        If Me.DataGridView1.Rows.Count = 0 Then
            MessageBox.Show("該当のジャーナルは在りません", "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        ' The criteria are copied even when nothing was found. gstrDate turns the slash into 年,
        ' appends 月 and then the day range.
        gstrTenpo = Me.txtTenpo.Text
        gstrReg = Me.txtReg.Text
        gstrDenpFrom = Me.txtDenp.Text
        gstrDenpTo = Me.txtDenpEnd.Text
        gstrDate = Replace(Me.txtYYYYMM.Text, "/", "年") + "月  "
        gstrDate = gstrDate + Me.txtDayFrom.Text + "日 ～ " + Me.txtDayTo.Text + "日"
        Me.lblMessage.Text = "検索対象ﾌｧｲﾙ： " + strFileName
        Me.btn11.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Reads a saved journal in the tab-separated layout AddTab writes, adding to gdtbData each
    ''' line whose day and slip number fall within the form's inclusive ranges. Before each new slip
    ''' after the first, it adds a separator row.
    ''' </summary>
    Private Sub DisplayData(ByVal strFileName As String)
        Dim strSoc As String = ""
        Dim intHizuke, intHizukeFrom, intHizukeTo As Integer
        Dim intDenp, intDenpFrom, intDenpTo As Integer
        Dim drwHedda As DataRow
        Dim intDenpOld As Integer = -1

        ' Implicit Integer conversions: non-numeric text throws, and btn11_Click reports the
        ' error.
        intHizukeFrom = Me.txtDayFrom.Text
        intHizukeTo = Me.txtDayTo.Text
        intDenpFrom = Me.txtDenp.Text
        intDenpTo = Me.txtDenpEnd.Text

        gdtbData.Rows.Clear()
        Init_DataGridView()
        ' FileShare.ReadWrite lets the file be read while another process has it open for writing.
        Using objFileStream As New FileStream(strFileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Using objReader As New StreamReader(objFileStream, Encoding.UTF8)
                Do Until objReader.EndOfStream
                    strSoc = objReader.ReadLine
                    ' In the tabbed layout, characters 6-7 are the day of the yyyyMMdd date and
                    ' 19-26 the 8-digit slip number; a line shorter than 27 characters throws.
                    intHizuke = strSoc.Substring(6, 2)
                    intDenp = strSoc.Substring(19, 8)
                    If intHizukeFrom <= intHizuke AndAlso intHizuke <= intHizukeTo AndAlso _
                       intDenpFrom <= intDenp AndAlso intDenp <= intDenpTo Then
                        ' intDenpOld starts at -1, so the first matching slip gets no separator;
                        ' after that, each change of slip number adds one.
                        If intDenpOld <> intDenp Then
                            If intDenpOld <> -1 Then
                                '取り敢えず空行セット
                                drwHedda = gdtbData.NewRow
                                drwHedda.Item("1GYO") = strSoc.Replace(vbTab, "  ").Substring(0, 41) + "  "
                                ' Removing the tabs restores the 27 fixed characters (date, shop,
                                ' register, slip, line) used as the sort key.
                                drwHedda.Item("Key") = strSoc.Replace(vbTab, "").Substring(0, 27)
                                gdtbData.Rows.Add(drwHedda)
                            End If
                            intDenpOld = intDenp
                        End If
                        drwHedda = gdtbData.NewRow
                        ' Doubled backslashes in the stored text are shown as single ones.
                        drwHedda.Item("1GYO") = strSoc.Replace(vbTab, "  ").Replace("\\", "\")
                        drwHedda.Item("Key") = strSoc.Replace(vbTab, "").Substring(0, 27)
                        gdtbData.Rows.Add(drwHedda)
                    End If
                Loop
            End Using
        End Using
        ' Binding the sorted default view is what reorders the rows by Key.
        Me.DataGridView1.DataSource = gdtbData.DefaultView
        Me.DataGridView1.Refresh()
    End Sub

    ''' <summary>
    ''' Appends 30 days × 200 slips × 10 lines = 60,000 lines, in the untabbed layout AppendJanal
    ''' reads, to the same source file name that btnAppend_Click uses.
    ''' </summary>
    Private Sub btnMakeJanal_Click(sender As System.Object, e As System.EventArgs) Handles btnMakeJanal.Click
        '-------------------------------------------------------------------------------
        '　機能：テスト用ジャーナルデータファイルを作成する
        '　引数：なし
        ' 戻値：なし
        '-------------------------------------------------------------------------------
        Dim i As Integer
        Dim strSoc As String
        Dim strFileName As String = ""
        Dim strYYYYMM As String = Replace(Me.txtYYYYMM.Text, "/", "")

        If Directory.Exists(Me.lblDir.Text) = False Then
            MessageBox.Show("ディレクトリ " + Me.lblDir.Text + " がありません", "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Substring(2, 4) of yyyyMM keeps the last two year digits and the month; it throws if
        ' fewer than six characters remain after removing the slash.
        strFileName = Me.lblDir.Text + "\" + strYYYYMM.Substring(2, 4) + "123456-REN-JANAL.TXT"
        Using objStream As New StreamWriter(strFileName, True, Encoding.Default)
            For intHizuke As Integer = 1 To 30
                For intDenp As Integer = 1 To 200
                    For intI As Integer = 1 To 10
                        ' Slip numbers step by 1000 per day so they never repeat across days: day
                        ' 3, slip 7 gives 2007.
                        i = (intHizuke - 1) * 1000 + intDenp
                        strSoc = strYYYYMM + intHizuke.ToString("00") + CInt(Me.txtTenpo.Text).ToString("00000") + CInt(Me.txtReg.Text).ToString("000") + _
                                 i.ToString("00000000") + intI.ToString("000") + "01"
                        strSoc = strSoc + "内容" + strSoc + "です--"
                        objStream.WriteLine(strSoc)
                    Next
                    Me.lblMessage.Text = "  伝票No=" + i.ToString("00000")
                    Me.lblMessage.Refresh()
                Next
            Next
            Application.DoEvents()
        End Using
        MessageBox.Show("３０日分のテストデータ作製完了。", "確認", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub
    ''' <summary>
    ''' Appends the flat source file for the entered month into the saved journals and shows whether
    ''' AppendJanal succeeded.
    ''' </summary>
    Private Sub btnAppend_Click(sender As System.Object, e As System.EventArgs) Handles btnAppend.Click
        '-------------------------------------------------------------------------------
        '　機能：保存ジャーナルへアペンド
        '　引数：なし
        ' 戻値：なし
        '-------------------------------------------------------------------------------
        Dim strKaisya, strFileName As String

        strKaisya = Me.txtKaisya.Text
        Dim strYYYYMM As String = Replace(Me.txtYYYYMM.Text, "/", "")
        strFileName = Me.lblDir.Text + "\" + strYYYYMM.Substring(2, 4) + "123456-REN-JANAL.TXT"

        Me.lblMessage.Text = "Appending ...  " + strFileName
        Me.lblMessage.Refresh()

        If AppendJanal(strFileName, Me.lblDir.Text, strKaisya) Then
            Me.lblMessage.Text = "Append Complete !"
        Else
            Me.lblMessage.Text = "Append Failure !"
        End If
        Me.lblMessage.Refresh()

        mstrSerchFile = ""
    End Sub
    ''' <summary>
    ''' Deserializes XmlData from a per-user file. The folder name uses the user name with dots
    ''' replaced by underscores, while the file name uses it unchanged. A missing folder raises
    ''' DirectoryNotFoundException, which is not a FileNotFoundException, so that case returns -2
    ''' rather than -1.
    ''' </summary>
    Private Function fncReadIni() As Integer
        '-------------------------------------------------------------------------------
        '　機能：初期設定ファイル[初期設定.xml]の読込み（デシリアライズ）
        '       あると勝手にデシリアライズされてしまうので名称を変更
        '　引数：なし
        ' 戻値：0     ：読込成功
        '     ：-1    ：初期設定ﾌｧｲﾙなし
        '     ：-2    ：読込エラー
        '-------------------------------------------------------------------------------
        Dim Sl As XmlSerializer
        Dim strFileName, strDirName, strUser As String

        strUser = Replace(SystemInformation.UserName, ".", "_")
        strDirName = Application.StartupPath & "\LocalUser\" & strUser & "\INI\端末設定\"
        strFileName = strDirName & "初期設定_" & SystemInformation.UserName & ".Xml"

        Dim SrEncoding As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
        'XmlSerializerオブジェクトを作成
        Sl = New XmlSerializer(GetType(XmlData))

        Try
            Using sr As New StreamReader(strFileName, SrEncoding)
                '型を指定してデシリアライズする
                mudt初期設定Ini = CType(Sl.Deserialize(sr), XmlData)
            End Using
        Catch ex As FileNotFoundException
            Return -1
        Catch ex As Exception
            Return -2
        End Try

        Return 0    '読込成功
    End Function

    Private Sub txtKaisya_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtKaisya.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            Me.ActiveControl = Me.txtYYYYMM
        End If
    End Sub

    ''' <summary>
    ''' Raises the end day to the start day when the start is later, so 10 and 05 become 10 and 10.
    ''' CInt throws on non-numeric text.
    ''' </summary>
    Private Sub txtDayFrom_Validated(sender As Object, e As System.EventArgs) Handles txtDayFrom.Validated
        If CInt(Me.txtDayFrom.Text) > CInt(Me.txtDayTo.Text) Then
            Me.txtDayTo.Text = Me.txtDayFrom.Text
        End If
    End Sub

    ''' <summary>
    ''' Only warns; unlike txtDayFrom_Validated, it leaves both values as typed.
    ''' </summary>
    Private Sub txtDayTo_Validated(sender As Object, e As System.EventArgs) Handles txtDayTo.Validated
        If CInt(Me.txtDayFrom.Text) > CInt(Me.txtDayTo.Text) Then
            MessageBox.Show("終了日は、開始日 以上の日付としてください。", "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Raises the end slip number to the start number when the start is larger.
    ''' </summary>
    Private Sub txtDenp_Validated(sender As Object, e As System.EventArgs) Handles txtDenp.Validated
        If CInt(Me.txtDenp.Text) > CInt(Me.txtDenpEnd.Text) Then
            Me.txtDenpEnd.Text = Me.txtDenp.Text
        End If
    End Sub

    ''' <summary>
    ''' Warns and returns focus to the end slip field.
    ''' </summary>
    Private Sub txtDenpEnd_Validated(sender As Object, e As System.EventArgs) Handles txtDenpEnd.Validated
        If CInt(Me.txtDenp.Text) > CInt(Me.txtDenpEnd.Text) Then
            MessageBox.Show("伝票終了番号は、開始番号 以上の番号としてください。", "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.ActiveControl = Me.txtDenpEnd
        End If
    End Sub
    ''' <summary>
    ''' Copies each source line, tab-separated by AddTab, into the saved journal named by that
    ''' line's own year-month, shop and register. Lines whose day, slip and line key is already in
    ''' that journal are skipped. Returns True only after the whole source has been read.
    ''' </summary>
    Private Function AppendJanal(ByVal strSocFile As String, ByVal strDirJanal As String, ByVal strKaisya As String) As Boolean
        '-------------------------------------------------------------------------------
        '　機能：保存ジャーナルへアペンド
        '　引数：strSocFile  ：追記元ファイル
        '       strDirJanal ：保存ジャーナルのフォルダ
        '       strKaisya   ：会社ｺｰﾄﾞ
        ' 戻値：True  ：処理完了
        '     ：False ：エラー
        '-------------------------------------------------------------------------------
        Dim strSoc, strFilename, strDenpNo, strOldFile As String
        Dim objWriteStream As StreamWriter = Nothing
        Dim intJAdded As Integer

        AppendJanal = False
        strOldFile = ""
        intJAdded = 0

        ' Ensures one trailing backslash. An empty folder string throws here, before the Try, so
        ' the exception reaches the caller.
        If strDirJanal.Substring(strDirJanal.Length - 1) <> "\" Then
            strDirJanal = strDirJanal + "\"
        End If

        Try
            Using objReadStream As New StreamReader(strSocFile, Encoding.Default)
                Do Until objReadStream.EndOfStream
                    strSoc = objReadStream.ReadLine
                    ' Source offsets are 0-5 year-month, 8-12 shop and 13-15 register, giving the
                    ' same name btn11_Click searches for.
                    strFilename = strDirJanal + strSoc.Substring(0, 6) + "-" + "K" + strKaisya + "T" + strSoc.Substring(8, 5) + "R" + strSoc.Substring(13, 3) + ".JNL"
                    If strOldFile <> strFilename Then
                        ' The previous writer is closed before MakeIndex, so lines just appended
                        ' are flushed and included if this file is indexed again.
                        If Not (objWriteStream Is Nothing) Then objWriteStream.Close() : objWriteStream = Nothing
                        ' Any nonzero result from MakeIndex ends the append as a failure; lines
                        ' not yet read are not appended.
                        If MakeIndex(strFilename) Then
                            Exit Function
                        End If
                        ' Opened for append in UTF-8, the encoding DisplayData reads with.
                        objWriteStream = New StreamWriter(strFilename, True, Encoding.UTF8)
                    End If
                    strOldFile = strFilename
                    strDenpNo = strSoc.Substring(6, 2) + strSoc.Substring(16, 11)
                    ' BinarySearch returns a negative value when the key is absent, so only new
                    ' lines are written. Keys written in this run are not added to mlngKey, so
                    ' repeated lines within the source itself are all written.
                    If 0 > Array.BinarySearch(mlngKey, CLng(strDenpNo)) Then  'デフォルトの抽出条件にない伝票は追記する
                        objWriteStream.WriteLine(AddTab(strSoc))
                        intJAdded += 1
                    End If
                Loop
            End Using
            ' Reached only when every line was read; a MakeIndex failure leaves the result False.
            AppendJanal = True

            Write_Log("AppendJanal", "○Append Success " + strSocFile + " 件数 = " + intJAdded.ToString)
        Catch ex As Exception
            Write_Log("AppendJanal", "■Append Failure " + strSocFile + "  " + ex.Message)
        Finally
            If Not (objWriteStream Is Nothing) Then objWriteStream.Close() : objWriteStream = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Loads the keys of a saved journal into mlngKey and sorts them for BinarySearch. Returns 0 on
    ''' success or when the file is missing, and -2 after logging an error.
    ''' </summary>
    Private Function MakeIndex(ByVal strFileName As String) As Integer
        '-------------------------------------------------------------------------------
        '　機能：保存ジャーナルのインデックスを作成し、過剰伝票追記用の
        '       配列 mlngKey に伝票キー(日 + 伝票No + 行No)をセットする
        '　引数：strFileName ：保存ジャーナルファイル
        ' 戻り値：0   ：正常終了
        '       :-2  ：エラー
        '-------------------------------------------------------------------------------
        Dim lngFileLength As Long
        Dim intJanalCount As Integer    'ジャーナル件数
        Dim intIndex, intErrRtn As Integer
        Dim strSoc, strDenpNo As String

        intIndex = 0
        intErrRtn = 0

        If Not (File.Exists(strFileName)) Then
            ' A missing file gets an empty array, so every source line counts as new.
            ReDim mlngKey(-1)
            Return 0
        End If

        lngFileLength = My.Computer.FileSystem.GetFileInfo(strFileName).Length
        ' The array size assumes each record takes at least 77 bytes. More lines than slots make
        ' the store throw, and the Catch returns -2. Unfilled slots stay 0 and sort to the front.
        intJanalCount = lngFileLength \ C_RecSize_JANAL             'ジャーナル件数
        ReDim mlngKey(intJanalCount - 1)
        Try
            Using objStream = New StreamReader(strFileName, Encoding.Default)
                Do Until objStream.EndOfStream
                    strSoc = objStream.ReadLine
                    ' Tabbed offsets: day at 6, slip at 19 (8 digits) and line at 28 (3 digits),
                    ' as AddTab lays them out.
                    strDenpNo = strSoc.Substring(6, 2) + strSoc.Substring(19, 8) + strSoc.Substring(28, 3)
                    ' Implicit String-to-Long conversion; a non-numeric key throws, and the
                    ' function returns -2.
                    mlngKey(intIndex) = strDenpNo
                    intIndex += 1
                Loop
            End Using
            Array.Sort(mlngKey)
        Catch ex As Exception
            intErrRtn = -2
            Write_Log("MakeIndex", "■MakeIndex Failure " + strFileName + "  " + ex.Message)
        End Try
        Return intErrRtn
    End Function

    Private Function AddTab(ByVal strSoc As String) As String
        AddTab = strSoc.Substring(0, 8) + vbTab +
                 strSoc.Substring(8, 5) + vbTab +
                 strSoc.Substring(13, 3) + vbTab +
                 strSoc.Substring(16, 8) + vbTab +
                 strSoc.Substring(24, 3) + vbTab +
                 strSoc.Substring(27, 2) + vbTab +
                 strSoc.Substring(29, strSoc.Length - 29)
    End Function

    ''' <summary>
    ''' Appends one line to &lt;startup folder&gt;\&lt;assembly name&gt;.LOG: a timestamp, the
    ''' function name padded to 18 characters, then the message. The file is created if absent, and
    ''' exceptions are not caught here.
    ''' </summary>
    Public Sub Write_Log(ByVal strFunction As String, _
                         ByVal strMessage As String)

        Dim strLogFile As String
        Dim strMsg As String

        strLogFile = Application.StartupPath & "\" & My.Application.Info.AssemblyName & ".LOG"
        strMsg = String.Format("{0:yyyy/MM/dd HH:mm:ss}  {1,-18}", Now, strFunction) & _
                 strMessage & vbNewLine
        My.Computer.FileSystem.WriteAllText(strLogFile, strMsg, True, Encoding.Default)
    End Sub
End Class
