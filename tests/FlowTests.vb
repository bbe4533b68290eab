''' <summary>
''' The form's jobs, with the site stand-in serving on the address in My.Settings.SiteUrl.
''' </summary>
Public Class FlowTests
    <Fact>
    Public Sub MainFormOpensWithItsControlsAndImages()
        Using form = MainForm.Open()
            Assert.Equal("Ads Killer", form.Text)
            Assert.NotNull(form.AdsKillerPictureBox.Image)
            Assert.NotNull(form.NotificationPictureBox.Image)
            Assert.True(form.RegistryRadioButton.Checked)
            ' Offset 538 is the same text that RefreshButtonStates puts back after a Stop.
            Assert.Equal("[538]", form.ButtonStart.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SubmitOfATypedSupportedBuildAsksThenStartsOnOk()
        Using form = MainForm.Open()
            ' The typed-build branch sends the box's text to ProcessUrl. The site has a page for
            ' 5678, so no not-found mark is written.
            form.TypedBuildRadioButton.Checked = True
            form.BuildTextBox.Text = "5678"

            ' Cancel exits before InvokeUpdateControlStates, so the timer stays off. The label was
            ' set before the prompt and already shows the build.
            Assert.Equal("[4600]5678[4692]", ClickAnswering(form.SubmitButton, DialogResult.Cancel))
            Assert.Equal("5678", form.BuildLabel.Text)
            Assert.False(form.RefreshTimer.Enabled)

            ' Submit can be clicked again because Cancel left it enabled. OK then runs
            ' UpdateControlStates, which disables Submit and Start and sets offset 5728 as Start's
            ' text.
            Assert.Equal("[4600]5678[4692]", ClickAnswering(form.SubmitButton, DialogResult.OK))
            Assert.True(form.RefreshTimer.Enabled)
            Assert.False(form.ButtonStart.Enabled)
            Assert.False(form.SubmitButton.Enabled)
            Assert.Equal("[5728]", form.ButtonStart.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SubmitRefusesAnUnknownBuildAndAnEmptyBox()
        Using form = MainForm.Open()
            form.TypedBuildRadioButton.Checked = True
            form.BuildTextBox.Text = "9999"
            ' The site has no page for 9999, so the download fails and ProcessUrl writes the mark
            ' [5080]. The refusal wraps the build in offsets 5526 and 5596.
            Assert.Equal("[5526]9999[5596]", ClickAnswering(form.SubmitButton, DialogResult.OK))
            Assert.Equal("[5080]", form.NotFoundTextBox.Text)

            form.BuildTextBox.Text = ""
            Assert.Equal("[5364]", ClickAnswering(form.SubmitButton, DialogResult.OK))
            ' Every Submit clears the not-found box first, and an empty build stops before
            ' ProcessUrl, so the old mark is gone.
            Assert.Equal("", form.NotFoundTextBox.Text)
            Assert.False(form.RefreshTimer.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub StartRunsTheRemovalAndStopEndsIt()
        Using form = MainForm.Open()
            ' Stop with the timer idle is refused with offset 5812.
            Assert.Equal("[5812]", ClickAnswering(form.StopButton, DialogResult.OK))

            ' An idle Start shows no box, so ClickAnswering returns Nothing.
            Assert.Null(ClickAnswering(form.ButtonStart, DialogResult.OK))
            Assert.True(form.RefreshTimer.Enabled)
            ' Remove Ads leaves Start enabled while the removal runs; a second start is refused.
            form.ButtonStart.Enabled = True
            Assert.Equal("[5748]", ClickAnswering(form.ButtonStart, DialogResult.OK))

            ' The build box is disabled first so the test can show that Stop enables it again.
            form.BuildTextBox.Enabled = False
            Assert.Equal("[5868]", ClickAnswering(form.StopButton, DialogResult.OK))
            Assert.False(form.RefreshTimer.Enabled)
            Assert.True(form.BuildTextBox.Enabled)
            Assert.True(form.SubmitButton.Enabled)
            Assert.Equal("[538]", form.ButtonStart.Text)
        End Using
    End Sub

    <Fact>
    Public Sub BuildBoxTakesDigitsAndBackspaceOnly()
        Using form = MainForm.Open()
            ' OnKeyPress is protected, so it is reached through reflection. Invoking it raises
            ' KeyPress, so the form's handler runs as it does for typing.
            Dim onKeyPress = GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            For Each typed In "5a" & vbBack & " -"
                Dim press As New KeyPressEventArgs(typed)
                onKeyPress.Invoke(form.BuildTextBox, {press})
                ' Handled True rejects the key, so "5" and Backspace get through while "a", space
                ' and "-" are kept out.
                Assert.Equal(typed <> "5"c AndAlso typed <> vbBack, press.Handled)
            Next
        End Using
    End Sub
End Class
