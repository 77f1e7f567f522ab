Option Strict Off
Option Explicit On
Imports LibSpacejock.SJFile
Imports LibSpacejockWin.Globals.modGlobals

''' <summary>
''' Any key press or a click on either label hides the window. Its position is saved under "Alarm"
''' on hide and restored on load.
''' </summary>
Friend Class frmReminder
    Inherits System.Windows.Forms.Form

    Private Sub frmReminder_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Call HideWindow()

        ' Marks the key as consumed so it gets no further handling.
        eventArgs.Handled = True
    End Sub

    Private Sub frmReminder_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        cSettingsW.ReadWindowSettings("Alarm", Me, True)
    End Sub

    Private Sub Label2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label2.Click
        Call HideWindow()
    End Sub

    Private Sub lbl_reminder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_reminder.Click
        Call HideWindow()
    End Sub
    Private Sub HideWindow()
        cSettingsW.StoreWindowSettings("Alarm", Me)
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Set by the caller: when True the window plays WavFileName (DefaultWavFile when blank)
    ''' instead of beeping, unless the NoSounds setting is on.
    ''' </summary>
    Public MakeNoise As Boolean
    Public WavFileName As String = ""

    Public Property Heading() As String
        Get
            Heading = Me.Text
        End Get
        Set(ByVal Value As String)
            Me.Text = Value
        End Set
    End Property

    Public Sub ClearList()
        lbl_reminder.Text = ""
    End Sub

    ''' <summary>
    ''' One line per event: its date, its time when an alarm is set, and its text.
    ''' </summary>
    Public Sub AddToList(ByVal EventData As clsEvent)
        Dim sWhen As String = Format(EventData.DueDate, "ddd d MMM")
        If EventData.AlarmSet Then sWhen = sWhen & " " & Format(EventData.DueTime, "HH:mm")
        lbl_reminder.Text = lbl_reminder.Text & sWhen & "  " & EventData.DescSingleLine() & vbCrLf
    End Sub

    Public Sub ActivateTimer()
        Me.Show()
        Timer1.Start()
    End Sub

    Public Sub StopTimer()
        Timer1.Stop()
    End Sub

    ''' <summary>
    ''' With Interval 10000, this sounds every 10 seconds. The timer is enabled from creation. The
    ''' wave file plays only while the window is shown.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        On Error GoTo L0
        If Not MakeNoise Then
            Beep()
        ElseIf Me.Visible And Not cSettings.sGet(rmpNoSounds, True) Then
            If WavFileName = "" Then WavFileName = DefaultWavFile()
            Call New System.Media.SoundPlayer(WavFileName).Play()
        End If
        Exit Sub
L0:
        cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
    End Sub
End Class
