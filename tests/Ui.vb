' Test helper: runs test code on one UI thread with its own message loop, as the program runs on one (xunit hops threads).
Friend Module Ui
    ''' <summary>
    ''' Created once on the UI thread and kept for every later run; Invoke on it is how other
    ''' threads reach that thread.
    ''' </summary>
    Private Host As Control

    Friend Sub Run(ByVal Act As Action)
        If Host Is Nothing Then
            Dim Ready As New Threading.ManualResetEvent(False)
            Dim T As New Threading.Thread(Sub()
                                              Host = New Control
                                              Host.CreateControl()
                                              Ready.Set()
                                              Application.Run()
                                          End Sub) With {.IsBackground = True}
            ' STA, as Windows Forms requires of a thread that shows its controls and dialogs.
            T.SetApartmentState(Threading.ApartmentState.STA)
            T.Start()
            ' Ready is set only after Host's handle exists, so the Invoke below never meets a
            ' control without one.
            Ready.WaitOne()
        End If
        If Not Host.InvokeRequired Then Act() : Exit Sub
        Dim Failed As Exception = Nothing
        Host.Invoke(Sub()
                        Try
                            Act()
                        Catch Ex As Exception
                            Failed = Ex
                        End Try
                    End Sub)
        ' Rethrown through ExceptionDispatchInfo so the test fails with Act's own exception and
        ' its original stack trace.
        If Failed IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Failed).Throw()
    End Sub
End Module
