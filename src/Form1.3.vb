Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every helper here throws InvalidCastException if handed the wrong type.
    ''' </summary>
    Friend Shared Sub SetTimerEnabled(timer As Object, enabled As Boolean)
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

    Friend Shared Sub InvokeFormActionA(form As Object)
        DirectCast(form, Form1).RefreshButtonStates()
    End Sub

    ''' <summary>
    ''' Returns -1, 0 or 1; text mode ignores case, so ("Ad", "ad", True) gives 0 while binary gives
    ''' -1, because "A" (65) sorts before "a" (97).
    ''' </summary>
    Friend Shared Function CompareStrings(left As Object, right As Object, textCompare As Boolean) As Integer
        Return StrComp(CStr(left), CStr(right), If(textCompare, CompareMethod.Text, CompareMethod.Binary))
    End Function

    Friend Shared Sub SetRadioChecked(radio As Object, checkedValue As Boolean)
        DirectCast(radio, RadioButton).Checked = checkedValue
    End Sub

    ''' <summary>
    ''' Process.Start can return Nothing when no new process is started, so callers must not assume
    ''' a process object.
    ''' </summary>
    Friend Shared Function StartProcess(fileName As Object) As Object
        Return Process.Start(CStr(fileName))
    End Function

    Friend Shared Sub InvokeFormActionB(form As Object)
        DirectCast(form, Form1).UpdateWindowText()
    End Sub

    Friend Shared Sub InvokeFormActionC(form As Object)
        DirectCast(form, Form1).ProcessAdWindows()
    End Sub

    Friend Shared Sub InvokeFormActionD(form As Object)
        DirectCast(form, Form1).ScanWindowHierarchy()
    End Sub

    Friend Shared Sub InvokeFormActionE(form As Object)
        DirectCast(form, Form1).HideAdWindows()
    End Sub

    Friend Shared Function GetKeyChar(e As Object) As Char
        Return DirectCast(e, KeyPressEventArgs).KeyChar
    End Function

    ''' <summary>
    ''' Char.IsDigit accepts any Unicode decimal digit, not only 0-9.
    ''' </summary>
    Friend Shared Function IsDigitChar(c As Char) As Boolean
        Return Char.IsDigit(c)
    End Function

    Friend Shared Function CharToString(c As Char) As Object
        Return CStr(c)
    End Function

    ''' <summary>
    ''' Setting Handled to True keeps the typed character out of the control.
    ''' </summary>
    Friend Shared Sub SetKeyHandled(e As Object, handled As Boolean)
        DirectCast(e, KeyPressEventArgs).Handled = handled
    End Sub
End Class
