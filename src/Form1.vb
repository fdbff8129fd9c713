''' <summary>
''' Drives eight output bits on a USB device through usbDevice, which is created on load and shared
''' by every handler. Any checkbox change rebuilds one byte from all eight boxes and sends it.
''' cbConnected both shows and toggles the link. Device-change messages restart Timer1, so a burst
''' of plug events turns into one reconnect attempt.
''' </summary>
Public Class Form1
    Dim usbDevice As ObtebexUsb
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        usbDevice = New ObtebexUsb
        cbConnected.Checked = usbDevice.Connect()
    End Sub

    Private Sub CheckBoxes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged, CheckBox7.CheckedChanged, CheckBox6.CheckedChanged, CheckBox5.CheckedChanged, CheckBox4.CheckedChanged, CheckBox3.CheckedChanged, CheckBox2.CheckedChanged, CheckBox1.CheckedChanged
        ' Each box sets one bit, CheckBox1 being bit 0; boxes 1 and 5 checked give &H11.
        Dim state As Byte = 0
        If CheckBox1.Checked Then state = state Or &H1
        If CheckBox2.Checked Then state = state Or &H2
        If CheckBox3.Checked Then state = state Or &H4
        If CheckBox4.Checked Then state = state Or &H8

        If CheckBox5.Checked Then state = state Or &H10
        If CheckBox6.Checked Then state = state Or &H20
        If CheckBox7.Checked Then state = state Or &H40
        If CheckBox8.Checked Then state = state Or &H80
        usbDevice.SetState(state)
    End Sub

    Private Sub cbConnected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbConnected.CheckedChanged
        If cbConnected.Checked Then
            ' If Connect fails, Checked turns False, which raises this handler again and runs
            ' Disconnect.
            cbConnected.Checked = usbDevice.Connect()
        Else
            usbDevice.Disconnect()
        End If
    End Sub

    Const WM_DEVICECHANGE As Integer = 537
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = WM_DEVICECHANGE Then
            ' Turning the timer off and on restarts its countdown.
            Timer1.Enabled = False
            Timer1.Enabled = True
        End If
        MyBase.WndProc(m)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        cbConnected.Checked = usbDevice.Connect()

    End Sub


End Class
