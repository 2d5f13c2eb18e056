' Stand-in for the NnsTextBox control library, which is not to be had here. It holds only the
' members that the form designer sets, and does what their names say where the program rests on
' them: the check on leaving, the default, the format, the move on with Enter and the key filter.
Namespace NnsTextBox

    Public Class NnsTextBox
        Inherits TextBox

        Public Enum CHAR_MODE
            None
        End Enum

        Public Enum USE_MODE
            NUM_1
            NUM_6
        End Enum

        Public Property NnsCharMode As CHAR_MODE
        Public Property NnsDecimal As Integer
        Public Property NnsDefault As String = ""
        Public Property NnsErrValue As Boolean
        Public Property NnsExitCheck As Boolean
        Public Property NnsFormat As String = ""
        Public Property NnsMaxByte As Integer
        Public Property NnsMaxValue As Decimal
        Public Property NnsMinValue As Decimal
        Public Property NnsMode As USE_MODE
        Public Property NnsMsg As String = ""
        Public Property NnsNextFocus As Boolean
        Public Property NnsOnlyChar As String = ""
        Public Property NnsSelAll As Boolean
        Public Property Nnsﾏｲﾅｽ As Boolean

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            MyBase.OnEnter(e)
            If NnsSelAll Then SelectAll()
        End Sub

        ' Digits only; NUM_6 also takes "/" as in 2008/01.
        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) AndAlso
               Not (NnsMode = USE_MODE.NUM_6 AndAlso e.KeyChar = "/"c) Then
                e.Handled = True
            End If
            MyBase.OnKeyPress(e)
        End Sub

        ' Tab reaches KeyDown, so a form's handler can send it elsewhere.
        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Return (keyData And Keys.KeyCode) = Keys.Tab OrElse MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If Focused AndAlso (e.KeyCode = Keys.Tab OrElse (e.KeyCode = Keys.Return AndAlso NnsNextFocus)) Then
                e.SuppressKeyPress = True
                FindForm().SelectNextControl(Me, Not e.Shift, True, True, True)
            End If
        End Sub

        ' On leaving: an empty text takes NnsDefault; a value outside NnsMinValue..NnsMaxValue
        ' shows NnsMsg and keeps the focus; a valid value is shown in NnsFormat.
        Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
            MyBase.OnValidating(e)
            If Not NnsExitCheck Then Exit Sub
            If Text = "" Then Text = NnsDefault
            Dim decValue As Decimal
            If Not Decimal.TryParse(Text.Replace("/", ""), decValue) OrElse
               decValue < NnsMinValue OrElse NnsMaxValue < decValue Then
                MessageBox.Show(NnsMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                SelectAll()
                e.Cancel = True
            ElseIf NnsFormat <> "" Then
                Text = decValue.ToString(NnsFormat)
            End If
        End Sub
    End Class
End Namespace
