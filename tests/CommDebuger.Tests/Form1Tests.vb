' Drives the real Form1 and Config through their controls, on the port /dev/ttyUSB0 of
' stubs/serial-device, whose other end the tests hold as the device.
Public Class Form1Tests
    Implements IDisposable

    Private Shared ReadOnly Settings As ApplicationSettingsBase =
        GetType(CommDebuger.Form1).Assembly.GetType("CommDebuger.My.MySettings").GetProperty("Default").GetValue(Nothing)
    Private ReadOnly form As New CommDebuger.Form1
    Private ReadOnly device As New SerialPort(Environment.GetEnvironmentVariable("SERIAL_DEVICE")) With {.ReadTimeout = 5000}

    Public Sub New()
        form.Show()
        device.Open()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        device.Close()
    End Sub

    Private Function Find(Of T As Control)(ByVal name As String) As T
        Return form.Controls.Find(name, True).Single()
    End Function

    Private Function Output() As String
        Return Find(Of TextBox)("txtOutput").Text
    End Function

    Private Function Port() As SerialPort
        Return PortsOf(form).Single()
    End Function

    Private Sub OpenPort()
        Find(Of ComboBox)("spList").SelectedItem = "/dev/ttyUSB0"
        Find(Of Button)("btnOpen").PerformClick()
        Port.DiscardInBuffer() 'what an earlier test left unread
    End Sub

    'sends through the Write box and returns what the device side receives
    Private Function Send(ByVal text As String) As String
        Find(Of TextBox)("txtWrite").Text = text
        Find(Of Button)("btnSend").PerformClick()
        Dim received = ""
        While received.Length <= text.Length
            received &= ChrW(device.ReadChar())
        End While
        Return received
    End Function

    'waits up to 5 s, handling the window's messages, until the condition holds
    Private Sub WaitUntil(ByVal condition As Func(Of Boolean))
        Dim deadline = Now.AddSeconds(5)
        While Not condition() AndAlso Now < deadline
            Application.DoEvents()
            Thread.Sleep(20)
        End While
    End Sub

    'has the device send a line and, once it has arrived, raises DataReceived on another thread as the host does
    Private Sub DeviceSendsLine()
        device.Write("line" & vbCr)
        WaitUntil(Function() Port.BytesToRead >= 5)
        Dim host As New Thread(Sub() RaiseDataReceived(Port)) With {.IsBackground = True}
        host.Start()
        host.Join(2000)
        Application.DoEvents()
    End Sub

    'does the click while a timer runs the tick every 100 ms, to answer the dialogs that the click shows
    Private Sub Answering(ByVal click As Action, ByVal tick As Action)
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub() tick()
        timer.Start()
        Try
            click()
        Finally
            timer.Dispose() 'a timer left running would answer the next test's dialogs
        End Try
    End Sub

    'opens Config from its button and saves the value there; returns what the dialog showed
    Private Function UseConfig(ByVal value As String) As String
        Dim shown As String = Nothing
        Answering(AddressOf Find(Of Button)("btnConfig").PerformClick,
            Sub()
                Dim dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Name = "Config")
                If dialog Is Nothing OrElse shown IsNot Nothing Then Return
                shown = dialog.Controls("txtEndChar").Text
                dialog.Controls("txtEndChar").Text = value
                CType(dialog.Controls("btnSave"), Button).PerformClick()
            End Sub)
        Return shown
    End Function

    'does the click while closing each message box that it shows; returns their texts
    Private Function Messages(ByVal click As Action) As List(Of String)
        Dim shown As New List(Of String)
        Answering(click,
            Sub()
                For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                    shown.Add(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                    box.Close()
                Next
            End Sub)
        Return shown
    End Function

    <Fact> Public Sub StartsWithTheDetectedPortsAndAutomaticReading()
        Dim ports = Find(Of ComboBox)("spList")
        Assert.Equal(SerialPort.GetPortNames().OrderBy(Function(p) p), ports.Items.Cast(Of String).OrderBy(Function(p) p))
        Assert.Contains("/dev/ttyUSB0", ports.Items.Cast(Of String))
        Assert.Equal(0, ports.SelectedIndex)
        Assert.False(Find(Of Button)("btnManualRead").Enabled)
    End Sub

    <Fact> Public Sub ClearBufferEmptiesTheOutput()
        Find(Of TextBox)("txtOutput").Text = "old"
        Find(Of Button)("btnClearBuffer").PerformClick()
        Assert.Equal("", Output)
    End Sub

    <Fact> Public Sub OpenPortThenSendEndsTheTextWithACarriageReturn()
        Assert.Equal({"Open a port first!"}, Messages(AddressOf Find(Of Button)("btnSend").PerformClick))
        OpenPort()
        Assert.True(Port.IsOpen)
        Assert.False(Find(Of Button)("btnOpen").Enabled)
        Assert.True(Find(Of Button)("btnClose").Enabled)
        Assert.Equal("hello" & vbCr, Send("hello"))
    End Sub

    <Fact> Public Sub OpenPortReportsWhatStopsItAndLeavesThePortClosed()
        Dim ports = Find(Of ComboBox)("spList")
        Dim open As Action = AddressOf Find(Of Button)("btnOpen").PerformClick
        Find(Of TextBox)("txtBaudRate").Text = "fast"
        Assert.Contains("fast", Messages(open).Single())
        Find(Of TextBox)("txtBaudRate").Text = "9600"
        ports.SelectedIndex = ports.Items.Add("/dev/ttyUSB9") 'a port that was unplugged after the start
        Assert.Single(Messages(open))
        ports.Items.Clear() 'no port detected
        Assert.Equal({"No serial port is available!"}, Messages(open))
        Assert.False(Port.IsOpen)
        Assert.True(Find(Of Button)("btnOpen").Enabled)
    End Sub

    <Fact> Public Sub ClosePortClosesItAndEnablesOpenPortAgain()
        OpenPort()
        Find(Of Button)("btnClose").PerformClick()
        Assert.False(Port.IsOpen)
        Assert.True(Find(Of Button)("btnOpen").Enabled)
        Assert.False(Find(Of Button)("btnClose").Enabled)
    End Sub

    <Fact> Public Sub ClosingTheWindowClosesThePort()
        OpenPort()
        Dim sp = Port
        form.Close()
        Assert.False(sp.IsOpen)
    End Sub

    <Fact> Public Sub ConfigShowsTheStoredEndCharacterAndSendEndsWithTheSavedOne()
        Dim stored = Settings("endChar")
        Try
            OpenPort()
            Assert.Equal(CStr(stored), UseConfig("10"))
            Assert.Equal("hi" & vbLf, Send("hi"))
            Assert.Equal("10", UseConfig(CStr(stored)))
            Dim config As New CommDebuger.Config
            config.Show()
            config.Controls("txtEndChar").Text = "LF"
            Assert.Contains("LF", Messages(AddressOf CType(config.Controls("btnSave"), Button).PerformClick).Single())
            Assert.True(config.Visible) 'open for a number
            Assert.Equal(stored, Settings("endChar"))
            config.Dispose()
        Finally
            Settings("endChar") = stored
            Settings.Save()
        End Try
    End Sub

    <Fact> Public Sub AutomaticReadingShowsWhatTheDeviceSends()
        OpenPort()
        DeviceSendsLine()
        WaitUntil(Function() Output() <> "")
        Assert.Equal("line" & vbCr, Output)
    End Sub

    <Fact> Public Sub ManualReadingShowsWhatTheDeviceSendsOnlyOnManualGetBuffer()
        OpenPort()
        Find(Of RadioButton)("rdManual").Checked = True
        DeviceSendsLine()
        Assert.Equal("", Output)
        Find(Of Button)("btnManualRead").PerformClick()
        Assert.Equal("line" & vbCr, Output)
    End Sub
End Class
