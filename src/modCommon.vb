Module modCommon
    ' 抽出したジャーナル: frmJanalView が一覧に、帳票が明細に使う
    Public gdtbData As New DataTable
    ' 帳票の種類: True = 5 列 (rptJanal5), False = 3 列 (rptJanal3)
    Public gblnTyp5 As Boolean = True
    ' 最後に検索した条件: 帳票のヘッダーに出す
    Public gstrTenpo As String = ""
    Public gstrReg As String = ""
    Public gstrDenpFrom As String = ""
    Public gstrDenpTo As String = ""
    Public gstrDate As String = ""
End Module
