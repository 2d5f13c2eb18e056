' The form tests drive one window at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module FormHelpers
    Private mstrJournal As String

    Friend Function NewFolder() As String
        Dim strFolder = Path.Combine(Path.GetTempPath(), "JanalViewTests", Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(strFolder)
        Return strFolder
    End Function

    ' The main window as the program opens it, in /TEST mode, on a folder.
    Friend Function OpenForm(ByVal strFolder As String) As JanalView.frmJanalView
        JanalView.gdtbData = New DataTable
        Dim frm As New JanalView.frmJanalView
        frm.Show()
        frm.pnlDebug.Visible = True
        frm.lblDir.Text = strFolder
        Return frm
    End Function

    ' A folder holding 2008/01 of store 1, register 1, made and appended once through the test buttons.
    Friend Function Journal() As String
        If mstrJournal Is Nothing Then
            mstrJournal = NewFolder()
            Using frm = OpenForm(mstrJournal)
                frm.txtYYYYMM.Text = "2008/01"
                Answer(AddressOf frm.btnMakeJanal.PerformClick)
                Answer(AddressOf frm.btnAppend.PerformClick)
            End Using
        End If
        Return mstrJournal
    End Function

    ' Searches the journal as F11 does, leaving the form open on the result.
    Friend Function Search(ByVal strFrom As String, ByVal strTo As String, ByVal strDenp As String, ByVal strDenpEnd As String) As JanalView.frmJanalView
        Dim frm = OpenForm(Journal())
        frm.txtYYYYMM.Text = "2008/01"
        frm.txtDayFrom.Text = strFrom
        frm.txtDayTo.Text = strTo
        frm.txtDenp.Text = strDenp
        frm.txtDenpEnd.Text = strDenpEnd
        Assert.Empty(Answer(AddressOf frm.btn11.PerformClick))
        Return frm
    End Function

    ' Runs an action and answers each modal window that it opens: a message box is closed and its
    ' text kept, any other window goes to reply.
    Friend Function Answer(ByVal action As Action, Optional ByVal reply As Action(Of Form) = Nothing) As List(Of String)
        Dim messages As New List(Of String)
        Using tmr As New Timer With {.Interval = 50}
            AddHandler tmr.Tick,
                Sub()
                    For Each frm In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList
                        Dim fldText = frm.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                        If fldText IsNot Nothing Then
                            messages.Add(fldText.GetValue(frm))
                            frm.Close()
                        ElseIf reply IsNot Nothing Then
                            reply(frm)
                        End If
                    Next
                End Sub
            tmr.Start()
            action()
        End Using
        Return messages
    End Function

    Friend Function CallPrivate(ByVal obj As Object, ByVal strName As String, ParamArray args() As Object) As Object
        Return obj.GetType.GetMethod(strName, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(obj, args)
    End Function

    Friend Function Rows() As List(Of String)
        Return JanalView.gdtbData.DefaultView.Cast(Of DataRowView).Select(Function(r) r("1GYO").ToString).ToList
    End Function
End Module
