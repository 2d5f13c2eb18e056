''' <summary>
''' On Yes, stores whether five columns were chosen in gblnTyp5, then closes.
''' </summary>
Public Class frmSelect

    Private Sub btnYes_Click(sender As System.Object, e As System.EventArgs) Handles btnYes.Click
        gblnTyp5 = Me.rdoTyp5.Checked
        Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub
End Class
