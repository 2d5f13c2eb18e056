''' <summary>
''' Drives the day fields through the form's check on leaving, reading back each warning and the
''' text the field keeps.
''' </summary>
Public Class FieldTests

    ' Leaves the field as the user does, by moving the focus on.
    Private Shared Function Leave(ByVal frm As JanalView.frmJanalView, ByVal txt As Control, ByVal strText As String) As List(Of String)
        txt.Focus()
        txt.Text = strText
        ' Moving the focus to btn11 makes the field validate, and Answer closes and returns any
        ' warning raised meanwhile.
        Return Answer(AddressOf frm.btn11.Focus)
    End Function

    <Fact>
    Public Sub FieldsCheckTheirValueOnLeaving()
        Using frm = OpenForm("")
            Assert.Equal({"値が正しくありません"}, Leave(frm, frm.txtDayFrom, "45"))
            Assert.Same(frm.txtDayFrom, frm.ActiveControl)
            Assert.Empty(Leave(frm, frm.txtDayFrom, "5"))
            Assert.Equal("05", frm.txtDayFrom.Text)
            Assert.Equal("05", frm.txtDayTo.Text)
            Assert.Equal({"終了日は、開始日 以上の日付としてください。"}, Leave(frm, frm.txtDayTo, "3"))
            Assert.Equal({"値が正しくありません"}, Leave(frm, frm.txtDayTo, ""))
            ' The emptied field is refilled with its default before the range check, and that
            ' default fails the check as well.
            Assert.Equal("0", frm.txtDayTo.Text)
        End Using
    End Sub
End Class
