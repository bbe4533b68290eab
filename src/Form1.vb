<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Window Form Direct API Calls"
    'This region is comprised of a bunch of windows form to perform actions you would typically do via coding

    ''Summary
    'Used for calling the show window API
    ''/Summary
    Declare Function ShowWindow Lib "user32" (ByVal hWnd As Integer, ByVal nCmdShow As Integer) As Integer
    ''' <summary>
    ''' These are nCmdShow values passed as ShowWindow's second argument. SW_HIDE (0) only takes the
    ''' window out of view; it stays open and its process keeps running.
    ''' </summary>
    Public Const SW_MINIMIZE As Integer = 6 'Min code
    Public Const SW_MAXIMIZE As Integer = 3 'Max code
    Public Const SW_HIDE As Integer = 0 'hide code

    ''Summary
    'Used for enabling/disabling controls, Eg the maximize button on the title bar
    ''/Summary
    Declare Function EnableWindow Lib "user32" (ByVal hWnd As Integer, ByVal fEnable As Integer) As Integer

    ''Summary
    'Used for finding the handle of a window of an external program/process 
    ''/Summary
    Public Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer

    ''Summary
    'Locates or finds a child window of a particular window that is a windows form control ()
    ''/Summary
    Public Declare Function FindWindowEx Lib "user32" Alias "FindWindowExA" (ByVal hWnd1 As Integer, ByVal hWnd2 As Integer, ByVal lpsz1 As String, ByVal lpsz2 As String) As Integer

    ''Summary
    'The GetWindow function searches through the Z order to find the window that has the specified relationship to the given window. 
    'The Z order, or stacking order, ranks windows from highest to lowest and is used when windows are overlaping the parent window (ie form1)
    'IE If this is the first instance that "GetWindow(hWnd, GW_HWNDNEXT)" is used, it looks for the next window in the list of windows
    'with the given parent. IF the given parent window has any child windows.
    ''/Summary
    Public Declare Function GetWindow Lib "user32" (ByVal hWnd As Integer, ByVal wCmd As Integer) As Integer

    ''Summary
    'The PostMessage function places (posts) a message in the message queue associated with the thread that created the specified window 
    'and returns without waiting for the thread to process the message. ie When hWnd = whnd then post message to the windows thread
    ''/Summary
    Public Declare Function PostMessage Lib "user32" Alias "PostMessageA" (ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer


    ''Summary
    'The ability to send a windows message of type "Long" via the SendMessage() function
    'ie usage: SendMessageInteger(windows handle, message, 0, value)
    '
    'WM_CLOSE int The Close constant is a property of windows applications
    'And as such you can send the message for windows to close when you want.
    ''Using the SendMessageInteger function you can send the value (int) 16 to close the specified window
    ''/Summary
    Public Declare Function SendMessageInteger Lib "user32" Alias "SendMessageA" (ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Long
    ''' <summary>
    ''' Sixteen is 0x0010. Through SendMessageInteger the call waits until the target window handles
    ''' it, while PostMessage returns at once. The target program can handle WM_CLOSE and still
    ''' decline to close.
    ''' </summary>
    Public Const WM_CLOSE As Integer = 16

    ''Summary
    'SendMessageByString acts on a window thats specified via the hwnd: then sends the message wMsg
    ''wParam holds the first useful information (or an int value associated with the wMsg type) 
    'and such usually equals 0 for text etc (as some messages are via pointer values in the lparam not from the first parameter wParam) 
    'Look up the MSDN for different types of messages with their respective values/parameters.
    'lParam hold the text you wish to be placed in the textbox when the message is processed (WM_SETTEXT for instance)
    ''/Summary
    Public Declare Function SendMessageByString Lib "user32" Alias "SendMessageA" (ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As String) As Integer
#End Region

    ''' <summary>
    ''' InitializeComponent must run before any control is used, since every WithEvents field below
    ''' is Nothing until it is assigned there.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' disposing is False when called from the finalizer, where other managed objects must
            ' not be touched. Components stays Nothing until something assigns it, so the check
            ' avoids a null call.
            If disposing AndAlso Components IsNot Nothing Then
                Components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form always releases its own handle and controls, even
            ' if disposing the component list throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private Components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, any Handles clause attaches to whatever control is
    ''' assigned to the field. Assigning a new control moves the handlers to it.
    ''' </summary>
    Friend WithEvents TextBoxSix As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxFive As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxFour As System.Windows.Forms.TextBox
    Friend WithEvents ButtonEight As System.Windows.Forms.Button
    Friend WithEvents TextBoxThree As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTwo As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxOne As System.Windows.Forms.TextBox
    Friend WithEvents LabelOne As System.Windows.Forms.Label
    Friend WithEvents LabelTwo As System.Windows.Forms.Label
    Friend WithEvents LabelThree As System.Windows.Forms.Label
    Friend WithEvents ButtonStart As System.Windows.Forms.Button
    Friend WithEvents TextBoxSeven As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxEight As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNine As System.Windows.Forms.TextBox
    Friend WithEvents BuildLabel As System.Windows.Forms.Label
    Friend WithEvents RadioButtonTwo As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonOne As System.Windows.Forms.RadioButton
    Friend WithEvents LabelEight As System.Windows.Forms.Label
    Friend WithEvents BuildTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SubmitButton As System.Windows.Forms.Button
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handler can update the text boxes
    ''' directly. A Tick that runs long delays the next one instead of overlapping it.
    ''' </summary>
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents StopButton As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LabelFive As System.Windows.Forms.Label
    Friend WithEvents ButtonOne As System.Windows.Forms.Button
    Friend WithEvents NotFoundTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelSix As System.Windows.Forms.Label
    Friend WithEvents LabelSeven As System.Windows.Forms.Label
    Friend WithEvents OptionsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBoxOne As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxTwo As System.Windows.Forms.PictureBox
    Friend WithEvents LabelNine As System.Windows.Forms.Label
    Friend WithEvents LabelTen As System.Windows.Forms.Label
    Friend WithEvents LinkLabelOne As System.Windows.Forms.LinkLabel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LabelTwelve As System.Windows.Forms.Label
    Friend WithEvents LabelThirteen As System.Windows.Forms.Label
    Friend WithEvents TextBoxTen As System.Windows.Forms.TextBox
    Friend WithEvents LabelFourteen As System.Windows.Forms.Label
    Friend WithEvents ButtonTwo As System.Windows.Forms.Button
    Friend WithEvents LabelFifteen As System.Windows.Forms.Label
    Friend WithEvents LabelSixteen As System.Windows.Forms.Label
    Friend WithEvents LabelSeventeen As System.Windows.Forms.Label
End Class
