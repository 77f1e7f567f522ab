Option Strict Off
Option Explicit On
Imports LibSpacejock.SJFile
Imports LibSpacejockWin.Globals.modGlobals

''' <summary>
''' Any key press or a click on either label hides the window. Its position is saved under "Alarm"
''' on hide and restored on load.
''' </summary>
Friend Class frmAlarm
    Inherits System.Windows.Forms.Form

    Private Sub frmAlarm_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Call HideWindow()

        ' Marks the key as consumed so it gets no further handling.
        eventArgs.Handled = True
    End Sub

    Private Sub frmAlarm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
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
    ''' With Interval 10000, this beeps every 10 seconds. The timer is enabled from creation.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Beep()
    End Sub
End Class
