' Lets the user take a build value from the registry or type it in, checks it with ProcessUrl, and
' after confirmation starts a timer that finds the target application's windows, hides its ad
' panel and closes its ad popup. RunAdRemovalFlow, OnRemoveAdsClick and OnStartClick all reach
' UpdateControlStates to start the timer, and OnStopClick reverses that through
' RefreshButtonStates. After each ProcessUrl call, the flows treat a build as unrecognised when
' the not-found box contains one fixed marker string. Each tick runs four steps in order: the scan
' writes window handles into text boxes, and the later steps read the ad panel handle back from
' them, so the scan must run first.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' The registry option reads the build itself, while the typed option uses the build box as it
    ''' stands. Either way, an empty build stops with a warning, and so does a build whose lookup
    ''' leaves the marker. Otherwise an OK/Cancel prompt appears, and OK starts the timer. If
    ''' neither option is checked, only the clearing below happens.
    ''' </summary>
    Private Sub RunAdRemovalFlow() Handles SubmitButton.Click
        Dim buildText As String
        Dim firstAnswer As DialogResult
        Dim secondAnswer As DialogResult

        ' Clearing the not-found box first stops a marker left by an earlier run from making this
        ' run look like a failure.
        SetTextBoxText(GetTextBoxNotFound(Me), "")
        SetLabelText(GetLabelBuild(Me), "")

        If GetRadioButtonChecked(GetRadioButtonRegistry(Me)) Then
            SetTextBoxText(GetTextBoxBuild(Me), "")
            ' GetValue returns Nothing when the key or value is absent, and CStr keeps it Nothing,
            ' so the empty check below catches both cases.
            buildText = CStr(My.Computer.Registry.GetValue(StringTable.Decoder.GetString(4816), StringTable.Decoder.GetString(4888), Nothing))
            SetLabelText(GetLabelBuild(Me), buildText)
            SetTextBoxText(GetTextBoxBuild(Me), buildText)

            If IsNullOrEmptyString(GetTextBoxText(GetTextBoxBuild(Me))) Then
                MessageBox.Show(StringTable.Decoder.GetString(4910), StringTable.Decoder.GetString(5044), MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
            Else
                SetControlEnabled(GetTextBoxBuild(Me), True)
                ProcessUrl(Me, GetTextBoxText(GetTextBoxBuild(Me)))

                If StringContains(GetTextBoxText(GetTextBoxNotFound(Me)), StringTable.Decoder.GetString(5080)) Then
                    MessageBox.Show(StringTable.Decoder.GetString(5094), StringTable.Decoder.GetString(5304), MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
                Else
                    ' The start button is enabled before the prompt, so after Cancel the user can
                    ' still start the timer later through OnStartClick.
                    SetControlEnabled(GetButtonStart(Me), True)
                    firstAnswer = MessageBox.Show(StringTable.Decoder.GetString(4600) & GetTextBoxText(GetTextBoxBuild(Me)) & StringTable.Decoder.GetString(4692), StringTable.Decoder.GetString(4750), MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk)

                    If firstAnswer = DialogResult.Cancel Then
                        Exit Sub
                    ElseIf firstAnswer = DialogResult.OK Then
                        InvokeUpdateControlStates(Me)
                    End If
                End If
            End If
        ElseIf GetRadioButtonChecked(GetRadioButtonTypedBuild(Me)) Then
            ' In this mode the box text comes only from the user, and OnBuildKeyPress limits it to
            ' digits.
            If IsNullOrEmptyString(GetTextBoxText(GetTextBoxBuild(Me))) Then
                MsgBox(StringTable.Decoder.GetString(5364), MsgBoxStyle.OkOnly, Nothing)
            Else
                ProcessUrl(Me, GetTextBoxText(GetTextBoxBuild(Me)))

                If StringContains(GetTextBoxText(GetTextBoxNotFound(Me)), StringTable.Decoder.GetString(5080)) Then
                    MessageBox.Show(StringTable.Decoder.GetString(5526) & GetTextBoxText(GetTextBoxBuild(Me)) & StringTable.Decoder.GetString(5596), StringTable.Decoder.GetString(5666), MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
                Else
                    ' In this mode the label shows the build only after the lookup passes, whereas
                    ' the registry path sets it before checking.
                    SetLabelText(GetLabelBuild(Me), GetTextBoxText(GetTextBoxBuild(Me)))
                    secondAnswer = MessageBox.Show(StringTable.Decoder.GetString(4600) & GetTextBoxText(GetTextBoxBuild(Me)) & StringTable.Decoder.GetString(4692), StringTable.Decoder.GetString(4750), MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk)

                    If secondAnswer = DialogResult.Cancel Then
                        Exit Sub
                    ElseIf secondAnswer = DialogResult.OK Then
                        InvokeUpdateControlStates(Me)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns the timer on and disables submit and start, so a second start cannot be requested
    ''' while ticks run.
    ''' </summary>
    Private Sub UpdateControlStates()
        SetTimerEnabled(GetFilterState(Me), True)
        StartTimer(GetFilterState(Me))
        SetControlEnabled(GetButtonSubmit(Me), False)
        SetControlEnabled(GetButtonStart(Me), False)
        SetButtonText(GetButtonStart(Me), StringTable.Decoder.GetString(5728))
    End Sub

    ''' <summary>
    ''' Undoes UpdateControlStates: it stops the timer, enables both buttons and puts back the other
    ''' start caption.
    ''' </summary>
    Private Sub RefreshButtonStates()
        SetTimerEnabled(GetFilterState(Me), False)
        StopTimer(GetFilterState(Me))
        SetControlEnabled(GetButtonSubmit(Me), True)
        SetControlEnabled(GetButtonStart(Me), True)
        SetButtonText(GetButtonStart(Me), StringTable.Decoder.GetString(538))
    End Sub

    Private Sub OnStartClick(sender As Object, e As EventArgs) Handles ButtonStart.Click
        ' Start is refused while the timer runs.
        If IsTimerEnabled(GetFilterState(Me)) Then
            MsgBox(StringTable.Decoder.GetString(5748), MsgBoxStyle.OkOnly, Nothing)
        Else
            InvokeUpdateControlStates(Me)
        End If
    End Sub

    Private Sub OnStopClick(sender As Object, e As EventArgs) Handles StopButton.Click
        ' This path is only allowed while the timer runs. After stopping, the inputs are
        ' enabled again so a new build can be entered.
        If Not IsTimerEnabled(GetFilterState(Me)) Then
            MsgBox(StringTable.Decoder.GetString(5812), MsgBoxStyle.OkOnly, Nothing)
        Else
            InvokeRefreshButtonStates(Me)
            SetControlEnabled(GetRadioButtonRegistry(Me), True)
            SetControlEnabled(GetRadioButtonTypedBuild(Me), True)
            SetControlEnabled(GetTextBoxBuild(Me), True)
            SetControlEnabled(GetButtonSubmit(Me), True)
            MsgBox(StringTable.Decoder.GetString(5868), MsgBoxStyle.OkOnly, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Always reads the registry, whichever option is checked.
    ''' </summary>
    Private Sub OnRemoveAdsClick(sender As Object, e As EventArgs) Handles RemoveAdsButton.Click
        Dim buildText As String
        Dim updateAnswer As DialogResult
        Dim startAnswer As DialogResult

        buildText = CStr(My.Computer.Registry.GetValue(StringTable.Decoder.GetString(4816), StringTable.Decoder.GetString(4888), Nothing))
        SetLabelText(GetLabelBuild(Me), buildText)
        SetTextBoxText(GetTextBoxBuild(Me), buildText)

        ' For VB strings, = Nothing is also true for an empty string, so an empty registry value
        ' is handled here like a missing one.
        If buildText = Nothing Then
            SetControlEnabled(GetTextBoxBuild(Me), False)
            SetControlEnabled(GetButtonStart(Me), False)
            SetControlEnabled(GetButtonSubmit(Me), False)
            SetControlEnabled(GetButtonStop(Me), False)
            MsgBox(StringTable.Decoder.GetString(5928), MsgBoxStyle.Exclamation, Nothing)
            SetRadioChecked(GetRadioButtonRegistry(Me), True)
        ElseIf buildText <> Nothing Then
            SetLabelText(GetLabelBuild(Me), buildText)
            SetTextBoxText(GetTextBoxBuild(Me), buildText)
            ProcessUrl(Me, GetTextBoxText(GetTextBoxBuild(Me)))

            If StringContains(GetTextBoxText(GetTextBoxNotFound(Me)), StringTable.Decoder.GetString(5080)) Then
                updateAnswer = MessageBox.Show(StringTable.Decoder.GetString(6162), StringTable.Decoder.GetString(6576), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)

                ' No does nothing here. Both answers fall through and re-enable the inputs below.
                If updateAnswer = DialogResult.No Then
                ElseIf updateAnswer = DialogResult.Yes Then
                    StartProcess(StringTable.Decoder.GetString(6628))
                End If

                SetControlEnabled(GetTextBoxBuild(Me), True)
                SetControlEnabled(GetButtonStart(Me), True)
                SetControlEnabled(GetButtonSubmit(Me), True)
                SetControlEnabled(GetRadioButtonTypedBuild(Me), True)
                SetRadioChecked(GetRadioButtonRegistry(Me), True)
            Else
                SetLabelText(GetLabelBuild(Me), buildText)
                SetTextBoxText(GetTextBoxBuild(Me), buildText)
                startAnswer = MessageBox.Show(StringTable.Decoder.GetString(6702) & GetTextBoxText(GetTextBoxBuild(Me)) & StringTable.Decoder.GetString(4692), StringTable.Decoder.GetString(4750), MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk)

                ' The controls below are re-enabled after either answer, so start and submit end
                ' up enabled even just after UpdateControlStates has disabled them.
                If startAnswer = DialogResult.Cancel Then
                ElseIf startAnswer = DialogResult.OK Then
                    InvokeUpdateControlStates(Me)
                End If

                SetControlEnabled(GetTextBoxBuild(Me), True)
                SetControlEnabled(GetButtonStart(Me), True)
                SetControlEnabled(GetButtonSubmit(Me), True)
                SetControlEnabled(GetRadioButtonTypedBuild(Me), True)
                SetRadioChecked(GetRadioButtonRegistry(Me), True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The order matters. HideAdWindows and UpdateWindowText use the ad panel handle that
    ''' ScanWindowHierarchy has just stored in AdPanelTextBox.
    ''' </summary>
    Private Sub OnRefreshTick(sender As Object, e As EventArgs) Handles RefreshTimer.Tick
        InvokeScanWindowHierarchy(Me)
        InvokeHideAdWindows(Me)
        InvokeProcessAdWindows(Me)
        InvokeUpdateWindowText(Me)
    End Sub

    ''' <summary>
    ''' Finds the target's main window, its contact list and the ad panel right after the list in
    ''' the Z order. The handle boxes show them, 0 where a window is not there.
    ''' </summary>
    Private Sub ScanWindowHierarchy()
        ' FindWindow matches by window class name and returns 0 when nothing matches. With a
        ' parent of 0, FindWindowEx searches top-level windows instead.
        Dim mainWindow As Integer = FindWindow("TargetMain", Nothing)
        Dim contactList As Integer = FindWindowEx(mainWindow, 0, "ContactList", Nothing)

        SetTextBoxText(MainWindowTextBox, mainWindow)
        SetTextBoxText(ContactListTextBox, contactList)
        ' GW_HWNDNEXT gives the window just below the contact list in Z order, which is taken to
        ' be the ad panel.
        SetTextBoxText(AdPanelTextBox, GetWindow(contactList, GW_HWNDNEXT))
    End Sub

    Private Sub HideAdWindows()
        ' The handle comes back from the text box, so the box must hold the integer that the scan
        ' wrote. Non-numeric text makes CInt throw.
        Dim adPanel As Integer = CInt(GetTextBoxText(AdPanelTextBox))

        If adPanel <> 0 Then
            ShowWindow(adPanel, SW_HIDE)
        End If
    End Sub

    Private Sub ProcessAdWindows()
        Dim popup As Integer = FindWindow("AdPopup", Nothing)

        SetTextBoxText(AdPopupTextBox, popup)
        If popup <> 0 Then
            ' WM_CLOSE asks the popup to close as if its close button were pressed. SendMessage
            ' waits until the popup has handled it.
            SendMessageInteger(popup, WM_CLOSE, 0, 0)
        End If
    End Sub

    Private Sub UpdateWindowText()
        ' WM_SETTEXT with an empty string clears the panel's text. It runs even when the stored
        ' handle is 0.
        SendMessageByString(CInt(GetTextBoxText(AdPanelTextBox)), WM_SETTEXT, 0, "")
    End Sub

    ''' <summary>
    ''' Only digits and Backspace reach the build box.
    ''' </summary>
    Private Sub OnBuildKeyPress(sender As Object, e As KeyPressEventArgs) Handles BuildTextBox.KeyPress
        Dim typed As Char = GetKeyChar(e)

        ' Handled set to True drops the key. For example, '7' is a digit and passes, Backspace
        ' compares equal to vbBack and passes, and 'a' fails both tests and is dropped.
        SetKeyHandled(e, Not IsDigitChar(typed) AndAlso CompareStrings(CharToString(typed), vbBack, False) <> 0)
    End Sub
End Class
