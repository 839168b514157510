<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's own way once against the test database, with slots and checks of the
''' week of Monday 2026-11-02 and a lunch of the Monday after, and drives the form's controls.
''' </summary>
Module TestData
    Private mStarted As Boolean

    Function NewForm() As fmAP302
        If Not mStarted Then
            Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
            IO.File.Delete("ap302test.db")
            Call New My.MyApplication().MyApplication_Startup(Nothing, Nothing)
            goFC.Execute(IO.File.ReadAllText("schema.sql"))
            ' Stored out of ListNo order.
            vSQL = "INSERT INTO RPTTIMESET VALUES (@p0, @p1, @p2, @p3, NULL)"
            goFC.Execute(vSQL, {2, "午餐", "11:00", "14:00"})
            goFC.Execute(vSQL, {1, "早餐", "07:00", "11:00"})
            goFC.Execute(vSQL, {3, "晚餐", "17:00", "21:00"})
            vSQL = "INSERT INTO SALECHECK VALUES (@p0, @p1, @p2, @p3, @p4)"
            goFC.Execute(vSQL, {"2026-11-02", "07:30", 100, 90, 2})
            goFC.Execute(vSQL, {"2026-11-02", "10:59", 20, 18, 1})
            goFC.Execute(vSQL, {"2026-11-02", "11:00", 300, 280, 3})
            goFC.Execute(vSQL, {"2026-11-02", "14:00", 50, 45, 1})
            goFC.Execute(vSQL, {"2026-11-04", "18:00", 500, 450, 4})
            goFC.Execute(vSQL, {"2026-11-08", "12:00", 1000, 900, 5})
            goFC.Execute(vSQL, {"2026-11-09", "12:30", 700, 630, 4})
            mStarted = True
        End If
        IO.File.Delete(gERRFile)
        Dim frm As New fmAP302
        frm.Show()
        Return frm
    End Function

    ' Brings up the button's tab and clicks it, as a user would.
    Sub Press(ByVal poButton As Button)
        CType(poButton.FindForm(), fmAP302).TabPage.SelectedTab = poButton.Parent
        poButton.PerformClick()
    End Sub

    ' Calls a control's protected On… method, as a user's mouse would.
    Sub Raise(ByVal poCtrl As Object, ByVal psMethod As String, ByVal poArgs As EventArgs)
        poCtrl.GetType().GetMethod(psMethod, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(poCtrl, New Object() {poArgs})
    End Sub

    ' Runs pAction once the dialog that poButton opens is up (or, for a modeless one, after the click).
    Sub ClickWithDialog(ByVal poButton As Object, ByVal pAction As Action(Of Form))
        Dim loTimer As New Timer With {.Interval = 50}
        Dim lbDone As Boolean = False
        Dim loFind = Sub()
                         For Each loForm As Form In Application.OpenForms
                             If Not lbDone AndAlso Not TypeOf loForm Is fmAP302 Then
                                 lbDone = True
                                 pAction(loForm)
                                 loForm.Close()
                                 Exit For
                             End If
                         Next
                     End Sub
        AddHandler loTimer.Tick, Sub() loFind()
        loTimer.Start()
        If TypeOf poButton Is Button Then Press(poButton) Else Raise(poButton, "OnDoubleClick", EventArgs.Empty)
        loTimer.Stop()
        loFind()
    End Sub

    ' The lines of the preview that poButton opens; Nothing when it opens none.
    Function PreviewLines(ByVal poButton As Button) As List(Of String)
        Dim lsLines As List(Of String) = Nothing
        ClickWithDialog(poButton, Sub(f) lsLines = CType(f, frmVSPBlank).vsp.Items.Cast(Of String)().ToList())
        Return lsLines
    End Function

    Function ErrFile() As String
        Return If(IO.File.Exists(gERRFile), IO.File.ReadAllText(gERRFile), "")
    End Function
End Module
