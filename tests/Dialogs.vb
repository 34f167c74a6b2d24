Friend Module Dialogs
    ' Runs act while a timer hands each dialog that opens over it to answer, and returns their
    ' titles. A dialog still open after its answer is closed and listed as "open: title".
    Friend Function Answering(ByVal act As Action, ByVal answer As Action(Of Form)) As List(Of String)
        Dim titles As New List(Of String)
        Dim answered As New List(Of Form)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If TypeOf f Is Main OrElse Not f.Visible Then Continue For
                                   If answered.Contains(f) Then
                                       titles.Add("open: " & f.Text)
                                       f.Close()
                                   Else
                                       answered.Add(f)
                                       titles.Add(f.Text)
                                       answer(f)
                                   End If
                                   Exit For
                               Next
                           End Sub
        t.Start()
        Try
            act()
        Finally
            t.Dispose()
        End Try
        Return titles
    End Function

    Friend Function Answering(ByVal act As Action, ByVal result As DialogResult) As List(Of String)
        Return Answering(act, Sub(f) f.DialogResult = result)
    End Function
End Module
