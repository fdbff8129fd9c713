''' <summary>
''' One test a job of Form1, shown on screen and driving the stand-in board (stubs/obtebexUsb.c),
''' whose file is named by OBTEBEX_BOARD.
''' </summary>
Public Class Form1Tests
    Private ReadOnly board As String = IO.Path.Combine(IO.Path.GetTempPath(), "peldeMex-test-board")

    ''' <summary>
    ''' Runs before each test's forms exist, so every Form1 reads this board path; deleting the file
    ''' starts each test with no board plugged in.
    ''' </summary>
    Sub New()
        Environment.SetEnvironmentVariable("OBTEBEX_BOARD", board)
        IO.File.Delete(board)
    End Sub

    Private Function Shown(plugged As Boolean) As Form1
        ' An empty file counts as a plugged-in board with nothing written yet; a missing file
        ' counts as no board.
        If plugged Then IO.File.WriteAllBytes(board, {})
        Dim form As New Form1
        form.Show()
        ' Pumps messages so the form's load and show handlers, including its first connect
        ' attempt, finish before the test looks at it.
        Pump(50)
        Return form
    End Function

    ''' <summary>
    ''' Timers and queued events fire only while messages are pumped, so tests wait with this loop
    ''' instead of a bare sleep.
    ''' </summary>
    Private Shared Sub Pump(milliseconds As Integer)
        Dim until As DateTime = DateTime.Now.AddMilliseconds(milliseconds)
        Do While DateTime.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Private Shared Function Box(form As Form1, name As String) As CheckBox
        Return CType(form.Controls(name), CheckBox)
    End Function

    <Fact>
    Public Sub StartOpensForm1AndClosingItEndsTheProgram()
        IO.File.WriteAllBytes(board, {})
        Dim connected As Boolean
        ' Idle fires once the message loop started by Run is waiting; the handler records the
        ' connection state, then closes the form so Run returns.
        Dim closeOnIdle As EventHandler =
            Sub()
                Dim form As Form1 = Application.OpenForms.OfType(Of Form1)().Single()
                connected = Box(form, "cbConnected").Checked
                form.Close()
            End Sub
        AddHandler Application.Idle, closeOnIdle
        Try
            ' Run is called late-bound on an instance made by reflection, which needs Option
            ' Strict Off for this file.
            Dim app As Object = Activator.CreateInstance(GetType(Form1).Assembly.GetType("peldeMex.My.MyApplication"))
            app.Run(New String() {})
        Finally
            ' Removed in Finally so the handler can't close forms in later tests.
            RemoveHandler Application.Idle, closeOnIdle
        End Try
        Assert.True(connected)
        Assert.Empty(Application.OpenForms)

        ' No board is a harmless mistake: Connected stays unchecked.
        IO.File.Delete(board)
        Using form As Form1 = Shown(False)
            Assert.False(Box(form, "cbConnected").Checked)
        End Using
    End Sub

    <Fact>
    Public Sub RelayBoxesSendOneByte()
        Using form As Form1 = Shown(True)
            Box(form, "CheckBox1").Checked = True
            Box(form, "CheckBox8").Checked = True
            ' CheckBox1 sets bit 0 and CheckBox8 bit 7, so the one byte written is 0x01 Or 0x80 =
            ' 0x81.
            Assert.Equal(New Byte() {&H81}, IO.File.ReadAllBytes(board))
            Box(form, "CheckBox1").Checked = False
            Box(form, "CheckBox8").Checked = False
            Assert.Equal(New Byte() {0}, IO.File.ReadAllBytes(board))
        End Using
    End Sub

    <Fact>
    Public Sub ConnectedBoxConnectsAndDisconnects()
        Using form As Form1 = Shown(True)
            Box(form, "cbConnected").Checked = False
            Box(form, "CheckBox2").Checked = True
            ' While disconnected, ticking a relay writes nothing, so the file stays empty.
            Assert.Empty(IO.File.ReadAllBytes(board))

            Box(form, "cbConnected").Checked = True
            Assert.True(Box(form, "cbConnected").Checked)
            Box(form, "CheckBox3").Checked = True
            ' CheckBox2's bit 1 (0x02) was kept while disconnected and goes out with CheckBox3's
            ' bit 2 (0x04): 0x06.
            Assert.Equal(New Byte() {&H6}, IO.File.ReadAllBytes(board))

            ' A failed connect unchecks the box again.
            IO.File.Delete(board)
            Box(form, "cbConnected").Checked = False
            Box(form, "cbConnected").Checked = True
            Assert.False(Box(form, "cbConnected").Checked)
        End Using
    End Sub

    <Fact>
    Public Sub DeviceChangeReconnectsOnceAfterTheTimer()
        Using form As Form1 = Shown(False)
            IO.File.WriteAllBytes(board, {})
            For i As Integer = 1 To 3
                ' 537 is WM_DEVICECHANGE; three quick messages must still lead to a single
                ' reconnect.
                form.WindowTarget.OnMessage(Message.Create(form.Handle, 537, IntPtr.Zero, IntPtr.Zero))
            Next
            Assert.False(Box(form, "cbConnected").Checked)
            ' The reconnect comes only once the form's timer ticks, not straight from the message.
            Pump(800)
            Assert.True(Box(form, "cbConnected").Checked)

            ' The tick stopped the timer: no second reconnect follows.
            Box(form, "cbConnected").Checked = False
            Pump(800)
            Assert.False(Box(form, "cbConnected").Checked)
        End Using
    End Sub
End Class
