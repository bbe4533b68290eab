''' <summary>
''' The timer's scan against the target stand-in (stubs/target) through the user32 stand-in.
''' </summary>
Public Class AdRemovalTests
    <Fact>
    Public Sub RemovalFindsHidesEmptiesAndClosesTheTargetsAds()
        ' The target prints one header line of window ids. ReadLine blocks until that line
        ' arrives, so the windows already exist when the form's first tick scans for them.
        Dim target = Process.Start(New ProcessStartInfo(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/target/target")) With {.RedirectStandardOutput = True, .UseShellExecute = False})
        Try
            ' windows <main> <contact list> <ad panel> <ad pop-up>
            Dim ids = target.StandardOutput.ReadLine().Split(" "c)
            Using form = MainForm.Open()
                ' Start with the timer idle calls UpdateControlStates directly and shows no
                ' message box, so PerformClick needs no answer here.
                form.ButtonStart.PerformClick()
                MainForm.Pump(1500)
                ' ids(0) is the leading "windows" word, so ids 1 to 4 are the handles. The boxes
                ' hold them as text.
                Assert.Equal({ids(1), ids(2), ids(3), ids(4)}, {form.MainWindowTextBox.Text, form.ContactListTextBox.Text, form.AdPanelTextBox.Text, form.AdPopupTextBox.Text})
                MainForm.Pump(1000)
                ' Stop while the timer runs stops it before the form is disposed. Its one message
                ' box is answered OK.
                ClickAnswering(form.StopButton, DialogResult.OK)
            End Using
        Finally
            target.Kill()
        End Try
        ' Kill ends the output, so ReadToEnd returns. Line-feed splitting without empty entries
        ' must leave exactly these three lines, in this order.
        Assert.Equal({"ad panel hidden", "ad popup closed", "ad panel text changed to """""}, target.StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries))
    End Sub

    <Fact>
    Public Sub RemovalWithNoTargetShowsZeroHandles()
        Using form = MainForm.Open()
            form.ButtonStart.PerformClick()
            MainForm.Pump(1500)
            ' With no target, each handle box is expected to read 0. HideAdWindows and
            ' ProcessAdWindows skip a 0 handle, and the timer keeps running.
            Assert.Equal({"0", "0", "0", "0"}, {form.MainWindowTextBox.Text, form.ContactListTextBox.Text, form.AdPanelTextBox.Text, form.AdPopupTextBox.Text})
            Assert.True(form.RefreshTimer.Enabled)
        End Using
    End Sub
End Class
