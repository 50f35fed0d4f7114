' Stand-in for the part of the host that raises SerialPort.DataReceived, which Mono never raises:
' it runs CommDebuger's own entry point in this process and, on a background thread, raises
' DataReceived through Mono's internal OnDataReceived on each open SerialPort that the open forms
' hold, when new bytes have arrived, and not again for the same unread bytes.
Public Module Launcher
    Private ReadOnly OnDataReceived As MethodInfo = GetType(SerialPort).GetMethod("OnDataReceived",
        BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Type() {GetType(SerialDataReceivedEventArgs)}, Nothing)

    <STAThread()> Public Sub Main(ByVal args As String())
        Dim watcher As New Thread(AddressOf WatchPorts) With {.IsBackground = True}
        watcher.Start()
        GetType(CommDebuger.Form1).Assembly.EntryPoint.Invoke(Nothing, New Object() {args})
    End Sub

    'the serial ports that a form holds, such as Form1's sp
    Public Function PortsOf(ByVal form As Form) As IEnumerable(Of SerialPort)
        Return From field In form.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
               Where field.FieldType Is GetType(SerialPort) Select CType(field.GetValue(form), SerialPort)
    End Function

    'runs the port's DataReceived handlers on this thread, as the host does when characters arrive
    Public Sub RaiseDataReceived(ByVal port As SerialPort)
        Dim e = Activator.CreateInstance(GetType(SerialDataReceivedEventArgs), BindingFlags.Instance Or BindingFlags.NonPublic,
                                         Nothing, New Object() {SerialData.Chars}, Nothing)
        OnDataReceived.Invoke(port, New Object() {e})
    End Sub

    Private Sub WatchPorts()
        Dim unreadSeen As New Dictionary(Of SerialPort, Integer)
        Do
            Thread.Sleep(100)
            Try
                For Each form As Form In Application.OpenForms.Cast(Of Form).ToArray()
                    For Each port In PortsOf(form).Where(Function(p) p IsNot Nothing AndAlso p.IsOpen)
                        Dim unread = port.BytesToRead
                        If unread > 0 AndAlso (Not unreadSeen.ContainsKey(port) OrElse unreadSeen(port) <> unread) Then
                            RaiseDataReceived(port)
                            unread = port.BytesToRead
                        End If
                        unreadSeen(port) = unread
                    Next
                Next
            Catch ex As InvalidOperationException 'a form or port closed meanwhile: look again next time
            End Try
        Loop
    End Sub
End Module
