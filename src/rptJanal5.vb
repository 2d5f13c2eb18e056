' Builds a printable report from the shared table gdtbData, where each row holds one fixed-width
' line in column "1GYO". The constructor loads the layout and binds its sections and controls by
' position. DataInitialize then declares two unbound fields and fills the header labels from
' shared strings. FetchData supplies one row per call until its index reaches the row count, and
' it keeps the raw line so the page header can show that line's date.
Imports DataDynamics.ActiveReports 
Imports DataDynamics.ActiveReports.Document 

Public Class rptJanal5
	Inherits DataDynamics.ActiveReports.ActiveReport

	''' <summary>
	''' Raw text of the line fetched last, written by FetchData and read by PageHeader_Format.
	''' </summary>
	Private mstrTemp As String
	''' <summary>
	''' Position of the next row to fetch in the table's DefaultView.
	''' </summary>
	Private mintIndex As Integer

	Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader = Nothing
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader = Nothing
	Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter = Nothing
	Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter = Nothing

	Public Sub InitializeReport()
		' The layout comes from the embedded resource named after this type,
		' "JanalView.rptJanal5.rpx". It must load before the section and control lookups below, or
		' those lookups find nothing.
		LoadLayout(Me.GetType, "JanalView." & Me.GetType.Name & ".rpx")
		Me.PageHeader = Me.Sections("PageHeader")
        Me.GroupHeader1 = Me.Sections("GroupHeader1")
		Me.Detail = Me.Sections("Detail")
        Me.GroupFooter1 = Me.Sections("GroupFooter1")
		Me.PageFooter = Me.Sections("PageFooter")
		' Controls are bound by their index in the layout. Reordering controls in the .rpx file
		' shifts this mapping, so a cast can fail or a value can land in the wrong control.
		Me.lblDate = Me.PageHeader.Controls(0)
		Me.Label = Me.PageHeader.Controls(1)
		Me.Label6 = Me.PageHeader.Controls(2)
		Me.txtPage = Me.PageHeader.Controls(3)
		Me.Label5 = Me.PageHeader.Controls(4)
		Me.txtTotalPage = Me.PageHeader.Controls(5)
		Me.Label1 = Me.PageHeader.Controls(6)
		Me.lblTenpo = Me.PageHeader.Controls(7)
		Me.Label2 = Me.PageHeader.Controls(8)
		Me.lblReg = Me.PageHeader.Controls(9)
		Me.Label4 = Me.PageHeader.Controls(10)
		Me.lblDenp = Me.PageHeader.Controls(11)
		Me.Label3 = Me.PageHeader.Controls(12)
		Me.txtEigyoubi = Me.PageHeader.Controls(13)
		Me.txtColumn0 = Me.Detail.Controls(0)
		Me.Line = Me.Detail.Controls(1)
		Me.Line1 = Me.Detail.Controls(2)
	End Sub

	Private Sub rptJanal_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
		Me.Fields.Add("Column0")
		Me.Fields.Add("Eigyoubi")

		lblTenpo.Text = gstrTenpo
		lblReg.Text = gstrReg
		lblDate.Text = gstrDate
		lblDenp.Text = gstrDenpFrom & "  ～  " & gstrDenpTo
		' Resetting the index here makes every run of the report start at the first row.
		mintIndex = 0

	End Sub

	Private Sub rptJanal_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles MyBase.FetchData
		If mintIndex >= gdtbData.Rows.Count Then
			eArgs.EOF = True
		Else
			' The line needs at least 40 characters, or Substring throws. For a 52-character line,
			' Column0 gets the last 12 characters, and Eigyoubi gets the numeric value of the
			' first 8.
			mstrTemp = gdtbData.DefaultView.Item(mintIndex).Item("1GYO").ToString
			Fields("Column0").Value = mstrTemp.Substring(40, mstrTemp.Length - 40)
			Fields("Eigyoubi").Value = Val(mstrTemp.Substring(0, 8))
			mintIndex += 1
			eArgs.EOF = False
		End If
	End Sub

	Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
		' mstrTemp is the record fetched last, so the header shows that record's business date. It
		' stays blank if no row has been fetched yet.
		If mstrTemp Is Nothing Then Exit Sub
		' Characters 0–3, 4–5 and 6–7 are read as year, month and day, joined by 年, 月 and 日.
		txtEigyoubi.Text = mstrTemp.Substring(0, 4) & "年" & mstrTemp.Substring(4, 2) & "月" & mstrTemp.Substring(6, 2) & "日"
	End Sub

	Public Sub New()
		MyBase.New()

		Me.InitializeReport()

	End Sub

	Private lblDate As DataDynamics.ActiveReports.Label
	Private Label As DataDynamics.ActiveReports.Label
	Private Label6 As DataDynamics.ActiveReports.Label
	Private txtPage As DataDynamics.ActiveReports.TextBox
	Private Label5 As DataDynamics.ActiveReports.Label
	Private txtTotalPage As DataDynamics.ActiveReports.TextBox
	Private Label1 As DataDynamics.ActiveReports.Label
	Private lblTenpo As DataDynamics.ActiveReports.Label
	Private Label2 As DataDynamics.ActiveReports.Label
	Private lblReg As DataDynamics.ActiveReports.Label
	Private Label4 As DataDynamics.ActiveReports.Label
	Private lblDenp As DataDynamics.ActiveReports.Label
	Private Label3 As DataDynamics.ActiveReports.Label
	Private txtEigyoubi As DataDynamics.ActiveReports.TextBox
	Private txtColumn0 As DataDynamics.ActiveReports.TextBox
	Private Line As DataDynamics.ActiveReports.Line
	Private Line1 As DataDynamics.ActiveReports.Line
End Class
