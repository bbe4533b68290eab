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
    Public Declare Function FindWindow Lib "user32" Alias "FindWindowA" (<System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpClassName As String, <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpWindowName As String) As Integer

    ''Summary
    'Locates or finds a child window of a particular window that is a windows form control ()
    ''/Summary
    Public Declare Function FindWindowEx Lib "user32" Alias "FindWindowExA" (ByVal hWnd1 As Integer, ByVal hWnd2 As Integer, <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpsz1 As String, <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpsz2 As String) As Integer

    ''Summary
    'The GetWindow function searches through the Z order to find the window that has the specified relationship to the given window. 
    'The Z order, or stacking order, ranks windows from highest to lowest and is used when windows are overlaping the parent window (ie form1)
    'IE If this is the first instance that "GetWindow(hWnd, GW_HWNDNEXT)" is used, it looks for the next window in the list of windows
    'with the given parent. IF the given parent window has any child windows.
    ''/Summary
    Public Declare Function GetWindow Lib "user32" (ByVal hWnd As Integer, ByVal wCmd As Integer) As Integer
    Public Const GW_HWNDNEXT As Integer = 2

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
    Public Const WM_SETTEXT As Integer = 12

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

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Components = New System.ComponentModel.Container()
        Me.AdsKillerPictureBox = New System.Windows.Forms.PictureBox()
        Me.NotificationPictureBox = New System.Windows.Forms.PictureBox()
        Me.OptionsGroupBox = New System.Windows.Forms.GroupBox()
        Me.RegistryRadioButton = New System.Windows.Forms.RadioButton()
        Me.TypedBuildRadioButton = New System.Windows.Forms.RadioButton()
        Me.BuildTextBox = New System.Windows.Forms.TextBox()
        Me.SubmitButton = New System.Windows.Forms.Button()
        Me.LabelFive = New System.Windows.Forms.Label()
        Me.BuildLabel = New System.Windows.Forms.Label()
        Me.NotFoundTextBox = New System.Windows.Forms.TextBox()
        Me.LabelOne = New System.Windows.Forms.Label()
        Me.MainWindowTextBox = New System.Windows.Forms.TextBox()
        Me.LabelTwo = New System.Windows.Forms.Label()
        Me.ContactListTextBox = New System.Windows.Forms.TextBox()
        Me.LabelThree = New System.Windows.Forms.Label()
        Me.AdPanelTextBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.AdPopupTextBox = New System.Windows.Forms.TextBox()
        Me.ButtonStart = New System.Windows.Forms.Button()
        Me.StopButton = New System.Windows.Forms.Button()
        Me.RemoveAdsButton = New System.Windows.Forms.Button()
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me.Components)
        Me.OptionsGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'AdsKillerPictureBox
        '
        Me.AdsKillerPictureBox.Image = Global.Ads_Killer.Resources.AdsKillerImage
        Me.AdsKillerPictureBox.Location = New System.Drawing.Point(12, 12)
        Me.AdsKillerPictureBox.Name = "AdsKillerPictureBox"
        Me.AdsKillerPictureBox.Size = New System.Drawing.Size(64, 64)
        '
        'NotificationPictureBox
        '
        Me.NotificationPictureBox.Image = Global.Ads_Killer.Resources.NotificationImage
        Me.NotificationPictureBox.Location = New System.Drawing.Point(304, 12)
        Me.NotificationPictureBox.Name = "NotificationPictureBox"
        Me.NotificationPictureBox.Size = New System.Drawing.Size(64, 64)
        '
        'OptionsGroupBox
        '
        Me.OptionsGroupBox.Controls.Add(Me.RegistryRadioButton)
        Me.OptionsGroupBox.Controls.Add(Me.TypedBuildRadioButton)
        Me.OptionsGroupBox.Controls.Add(Me.BuildTextBox)
        Me.OptionsGroupBox.Controls.Add(Me.SubmitButton)
        Me.OptionsGroupBox.Location = New System.Drawing.Point(12, 88)
        Me.OptionsGroupBox.Name = "OptionsGroupBox"
        Me.OptionsGroupBox.Size = New System.Drawing.Size(356, 80)
        Me.OptionsGroupBox.Text = "Build"
        '
        'RegistryRadioButton
        '
        Me.RegistryRadioButton.Checked = True
        Me.RegistryRadioButton.Location = New System.Drawing.Point(10, 20)
        Me.RegistryRadioButton.Name = "RegistryRadioButton"
        Me.RegistryRadioButton.Size = New System.Drawing.Size(200, 22)
        Me.RegistryRadioButton.Text = "Installed build (registry)"
        '
        'TypedBuildRadioButton
        '
        Me.TypedBuildRadioButton.Location = New System.Drawing.Point(10, 46)
        Me.TypedBuildRadioButton.Name = "TypedBuildRadioButton"
        Me.TypedBuildRadioButton.Size = New System.Drawing.Size(100, 22)
        Me.TypedBuildRadioButton.Text = "This build:"
        '
        'BuildTextBox
        '
        Me.BuildTextBox.Location = New System.Drawing.Point(112, 46)
        Me.BuildTextBox.Name = "BuildTextBox"
        Me.BuildTextBox.Size = New System.Drawing.Size(140, 22)
        '
        'SubmitButton
        '
        Me.SubmitButton.Location = New System.Drawing.Point(262, 44)
        Me.SubmitButton.Name = "SubmitButton"
        Me.SubmitButton.Size = New System.Drawing.Size(80, 26)
        Me.SubmitButton.Text = "Submit"
        '
        'LabelFive
        '
        Me.LabelFive.Location = New System.Drawing.Point(12, 180)
        Me.LabelFive.Name = "LabelFive"
        Me.LabelFive.Size = New System.Drawing.Size(100, 20)
        Me.LabelFive.Text = "Build in use:"
        '
        'BuildLabel
        '
        Me.BuildLabel.Location = New System.Drawing.Point(112, 180)
        Me.BuildLabel.Name = "BuildLabel"
        Me.BuildLabel.Size = New System.Drawing.Size(140, 20)
        '
        'NotFoundTextBox
        '
        Me.NotFoundTextBox.Name = "NotFoundTextBox"
        Me.NotFoundTextBox.Visible = False
        '
        'LabelOne
        '
        Me.LabelOne.Location = New System.Drawing.Point(12, 210)
        Me.LabelOne.Name = "LabelOne"
        Me.LabelOne.Size = New System.Drawing.Size(100, 20)
        Me.LabelOne.Text = "Main window:"
        '
        'MainWindowTextBox
        '
        Me.MainWindowTextBox.Location = New System.Drawing.Point(112, 208)
        Me.MainWindowTextBox.Name = "MainWindowTextBox"
        Me.MainWindowTextBox.ReadOnly = True
        Me.MainWindowTextBox.Size = New System.Drawing.Size(140, 22)
        '
        'LabelTwo
        '
        Me.LabelTwo.Location = New System.Drawing.Point(12, 238)
        Me.LabelTwo.Name = "LabelTwo"
        Me.LabelTwo.Size = New System.Drawing.Size(100, 20)
        Me.LabelTwo.Text = "Contact list:"
        '
        'ContactListTextBox
        '
        Me.ContactListTextBox.Location = New System.Drawing.Point(112, 236)
        Me.ContactListTextBox.Name = "ContactListTextBox"
        Me.ContactListTextBox.ReadOnly = True
        Me.ContactListTextBox.Size = New System.Drawing.Size(140, 22)
        '
        'LabelThree
        '
        Me.LabelThree.Location = New System.Drawing.Point(12, 266)
        Me.LabelThree.Name = "LabelThree"
        Me.LabelThree.Size = New System.Drawing.Size(100, 20)
        Me.LabelThree.Text = "Ad panel:"
        '
        'AdPanelTextBox
        '
        Me.AdPanelTextBox.Location = New System.Drawing.Point(112, 264)
        Me.AdPanelTextBox.Name = "AdPanelTextBox"
        Me.AdPanelTextBox.ReadOnly = True
        Me.AdPanelTextBox.Size = New System.Drawing.Size(140, 22)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 294)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 20)
        Me.Label4.Text = "Ad pop-up:"
        '
        'AdPopupTextBox
        '
        Me.AdPopupTextBox.Location = New System.Drawing.Point(112, 292)
        Me.AdPopupTextBox.Name = "AdPopupTextBox"
        Me.AdPopupTextBox.ReadOnly = True
        Me.AdPopupTextBox.Size = New System.Drawing.Size(140, 22)
        '
        'ButtonStart
        '
        Me.ButtonStart.Location = New System.Drawing.Point(12, 330)
        Me.ButtonStart.Name = "ButtonStart"
        Me.ButtonStart.Size = New System.Drawing.Size(110, 28)
        Me.ButtonStart.Text = StringTable.Decoder.GetString(538)
        '
        'StopButton
        '
        Me.StopButton.Location = New System.Drawing.Point(135, 330)
        Me.StopButton.Name = "StopButton"
        Me.StopButton.Size = New System.Drawing.Size(110, 28)
        Me.StopButton.Text = "Stop"
        '
        'RemoveAdsButton
        '
        Me.RemoveAdsButton.Location = New System.Drawing.Point(258, 330)
        Me.RemoveAdsButton.Name = "RemoveAdsButton"
        Me.RemoveAdsButton.Size = New System.Drawing.Size(110, 28)
        Me.RemoveAdsButton.Text = "Remove Ads"
        '
        'RefreshTimer
        '
        Me.RefreshTimer.Interval = 1000
        '
        'Form1
        '
        Me.ClientSize = New System.Drawing.Size(380, 372)
        Me.Controls.Add(Me.AdsKillerPictureBox)
        Me.Controls.Add(Me.NotificationPictureBox)
        Me.Controls.Add(Me.OptionsGroupBox)
        Me.Controls.Add(Me.LabelFive)
        Me.Controls.Add(Me.BuildLabel)
        Me.Controls.Add(Me.NotFoundTextBox)
        Me.Controls.Add(Me.LabelOne)
        Me.Controls.Add(Me.MainWindowTextBox)
        Me.Controls.Add(Me.LabelTwo)
        Me.Controls.Add(Me.ContactListTextBox)
        Me.Controls.Add(Me.LabelThree)
        Me.Controls.Add(Me.AdPanelTextBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.AdPopupTextBox)
        Me.Controls.Add(Me.ButtonStart)
        Me.Controls.Add(Me.StopButton)
        Me.Controls.Add(Me.RemoveAdsButton)
        Me.Name = "Form1"
        Me.Text = "Ads Killer"
        Me.OptionsGroupBox.ResumeLayout(False)
        Me.OptionsGroupBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    ''' <summary>
    ''' Because these fields are WithEvents, any Handles clause attaches to whatever control is
    ''' assigned to the field. Assigning a new control moves the handlers to it.
    ''' </summary>
    Friend WithEvents TextBoxSix As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxFive As System.Windows.Forms.TextBox
    Friend WithEvents AdPopupTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ButtonEight As System.Windows.Forms.Button
    Friend WithEvents AdPanelTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ContactListTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MainWindowTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelOne As System.Windows.Forms.Label
    Friend WithEvents LabelTwo As System.Windows.Forms.Label
    Friend WithEvents LabelThree As System.Windows.Forms.Label
    Friend WithEvents ButtonStart As System.Windows.Forms.Button
    Friend WithEvents TextBoxSeven As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxEight As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNine As System.Windows.Forms.TextBox
    Friend WithEvents BuildLabel As System.Windows.Forms.Label
    Friend WithEvents TypedBuildRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents RegistryRadioButton As System.Windows.Forms.RadioButton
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
    Friend WithEvents RemoveAdsButton As System.Windows.Forms.Button
    Friend WithEvents NotFoundTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelSix As System.Windows.Forms.Label
    Friend WithEvents LabelSeven As System.Windows.Forms.Label
    Friend WithEvents OptionsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents AdsKillerPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents NotificationPictureBox As System.Windows.Forms.PictureBox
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
