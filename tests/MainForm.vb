' The tests share one display and one set of message boxes, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens the main form as the program does, and clicks its buttons as a user would.
''' </summary>
Friend Module MainForm
    Private Class TestApplication
        Inherits Ads_Killer.My.MyApplication

        Friend Function CreateMainForm() As Ads_Killer.Form1
            OnCreateMainForm()
            Return DirectCast(MainForm, Ads_Killer.Form1)
        End Function
    End Class

    Friend Function Open() As Ads_Killer.Form1
        Dim form = New TestApplication().CreateMainForm()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' Clicks the button, closes the message box that it shows with the given answer, and returns
    ''' that box's text (Nothing when it shows none).
    ''' </summary>
    Friend Function ClickAnswering(button As Button, answer As DialogResult) As String
        Dim shown As String = Nothing
        Using watch As New Timer With {.Interval = 50}
            AddHandler watch.Tick,
                Sub()
                    For Each box As Form In Application.OpenForms
                        If box.GetType().Name = "MessageBoxForm" Then
                            watch.Stop()
                            shown = CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                            box.DialogResult = answer
                            Return
                        End If
                    Next
                End Sub
            watch.Start()
            button.PerformClick()
        End Using
        Return shown
    End Function

    ''' <summary>
    ''' Handles the form's messages, and so its timer's ticks, for the given time.
    ''' </summary>
    Friend Sub Pump(milliseconds As Integer)
        Dim clock = Stopwatch.StartNew()
        While clock.ElapsedMilliseconds < milliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub
End Module
