' Gives late-bound callers typed access to the form and its controls: each shared helper takes
' Object arguments, casts them with DirectCast to the WinForms type it needs, then reads, writes
' or calls one member. The getters hand out controls and the refresh timer as Object, and callers
' pass those same objects back into the setter, timer and Invoke helpers, so they never need the
' concrete types. A wrong runtime type makes DirectCast throw InvalidCastException instead of
' yielding Nothing. ProcessUrl links a blocking web request to the not-found text box.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend Shared Sub SetTimerEnabled(timer As Object, enabled As Boolean)
        ' Setting Enabled to True has the same effect as Start and False the same as Stop, so
        ' callers can pick either form.
        DirectCast(timer, System.Windows.Forms.Timer).Enabled = enabled
    End Sub

    Friend Shared Sub StartTimer(timer As Object)
        DirectCast(timer, System.Windows.Forms.Timer).Start()
    End Sub

    Friend Shared Sub StopTimer(timer As Object)
        DirectCast(timer, System.Windows.Forms.Timer).Stop()
    End Sub

    Friend Shared Function IsTimerEnabled(timer As Object) As Boolean
        Return DirectCast(timer, System.Windows.Forms.Timer).Enabled
    End Function

    Friend Shared Sub InvokeRefreshButtonStates(form As Object)
        DirectCast(form, Form1).RefreshButtonStates()
    End Sub

    Friend Shared Sub InvokeUpdateControlStates(form As Object)
        DirectCast(form, Form1).UpdateControlStates()
    End Sub

    Friend Shared Function CompareStrings(left As Object, right As Object, textCompare As Boolean) As Integer
        ' StrComp returns -1, 0 or 1, and Text mode ignores case, so "abc" against "ABC" gives 0
        ' with textCompare True but a nonzero result with Binary.
        Return StrComp(CStr(left), CStr(right), If(textCompare, CompareMethod.Text, CompareMethod.Binary))
    End Function

    Friend Shared Sub SetRadioChecked(radio As Object, checkedValue As Boolean)
        DirectCast(radio, RadioButton).Checked = checkedValue
    End Sub

    Friend Shared Function StartProcess(fileName As Object) As Object
        ' Process.Start opens the name through its shell association and can return Nothing when
        ' no new process is started, so callers must allow for that.
        Return Process.Start(CStr(fileName))
    End Function

    Friend Shared Sub InvokeUpdateWindowText(form As Object)
        DirectCast(form, Form1).UpdateWindowText()
    End Sub

    Friend Shared Sub InvokeProcessAdWindows(form As Object)
        DirectCast(form, Form1).ProcessAdWindows()
    End Sub

    Friend Shared Sub InvokeScanWindowHierarchy(form As Object)
        DirectCast(form, Form1).ScanWindowHierarchy()
    End Sub

    Friend Shared Sub InvokeHideAdWindows(form As Object)
        DirectCast(form, Form1).HideAdWindows()
    End Sub

    Friend Shared Function GetKeyChar(e As Object) As Char
        ' Only KeyPress arguments fit this cast, so it cannot be used from KeyDown or KeyUp
        ' handlers.
        Return DirectCast(e, KeyPressEventArgs).KeyChar
    End Function

    Friend Shared Function IsDigitChar(c As Char) As Boolean
        ' Char.IsDigit accepts every Unicode decimal digit, not only the ASCII digits 0 to 9.
        Return Char.IsDigit(c)
    End Function

    Friend Shared Function CharToString(c As Char) As Object
        Return CStr(c)
    End Function

    Friend Shared Sub SetKeyHandled(e As Object, handled As Boolean)
        ' Setting Handled to True stops the key's character from reaching the text box.
        DirectCast(e, KeyPressEventArgs).Handled = handled
    End Sub

    Friend Shared Function GetTextBoxNotFound(form As Object) As Object
        Return DirectCast(form, Form1).NotFoundTextBox
    End Function

    Friend Shared Function GetTextBoxBuild(form As Object) As Object
        Return DirectCast(form, Form1).BuildTextBox
    End Function

    Friend Shared Function GetLabelBuild(form As Object) As Object
        Return DirectCast(form, Form1).BuildLabel
    End Function

    Friend Shared Function GetRadioButtonRegistry(form As Object) As Object
        Return DirectCast(form, Form1).RegistryRadioButton
    End Function

    Friend Shared Function GetRadioButtonTypedBuild(form As Object) As Object
        Return DirectCast(form, Form1).TypedBuildRadioButton
    End Function

    Friend Shared Function GetButtonStart(form As Object) As Object
        Return DirectCast(form, Form1).ButtonStart
    End Function

    Friend Shared Function GetButtonSubmit(form As Object) As Object
        Return DirectCast(form, Form1).SubmitButton
    End Function

    Friend Shared Function GetButtonStop(form As Object) As Object
        Return DirectCast(form, Form1).StopButton
    End Function

    Friend Shared Function GetFilterState(form As Object) As Object
        ' Returns the refresh timer itself, so the result can go straight into the timer helpers
        ' above.
        Return DirectCast(form, Form1).RefreshTimer
    End Function

    Friend Shared Function GetTextBoxText(textBox As Object) As String
        Return DirectCast(textBox, TextBox).Text
    End Function

    Friend Shared Sub SetTextBoxText(textBox As Object, text As Object)
        DirectCast(textBox, TextBox).Text = CStr(text)
    End Sub

    Friend Shared Sub SetLabelText(label As Object, text As Object)
        DirectCast(label, Label).Text = CStr(text)
    End Sub

    Friend Shared Sub SetButtonText(button As Object, text As Object)
        DirectCast(button, Button).Text = CStr(text)
    End Sub

    Friend Shared Sub SetControlEnabled(control As Object, enabled As Boolean)
        DirectCast(control, Control).Enabled = enabled
    End Sub

    Friend Shared Function GetRadioButtonChecked(radio As Object) As Boolean
        Return DirectCast(radio, RadioButton).Checked
    End Function

    Friend Shared Function IsNullOrEmptyString(text As Object) As Boolean
        ' Both Nothing and an empty string make this return True.
        Return String.IsNullOrEmpty(CStr(text))
    End Function

    Friend Shared Function StringContains(text As Object, value As Object) As Boolean
        ' String.Contains compares ordinally and is case-sensitive, so "Build" does not match
        ' "build".
        Return CStr(text).Contains(CStr(value))
    End Function

    ''' <summary>
    ''' Asks the site whether it has a page for the build. The page's text goes into the not-found
    ''' box; when there is none, the not-found mark that the callers look for goes there instead.
    ''' </summary>
    Friend Shared Sub ProcessUrl(form As Object, build As Object)
        ' Using disposes the client on both the success path and the exception path.
        Using client As New System.Net.WebClient()
            Try
                ' The address is plain concatenation, so SiteUrl must end with a slash; build 1234
                ' appends "builds/1234". DownloadString blocks the calling thread until the
                ' response arrives.
                SetTextBoxText(GetTextBoxNotFound(form), client.DownloadString(My.Settings.SiteUrl & "builds/" & CStr(build)))
            Catch ex As System.Net.WebException
                ' Any WebException, whether an HTTP error status or a failed connection, produces
                ' the same mark; exceptions of other types still propagate to the caller.
                SetTextBoxText(GetTextBoxNotFound(form), StringTable.Decoder.GetString(5080))
            End Try
        End Using
    End Sub
End Class
