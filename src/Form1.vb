Public Class Form1
    'setup the string delegate to invoke
    Delegate Sub StringSubPointer(ByVal Buffer As String)
    'this event hadnler fires when data is read
    Private Sub SP_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles sp.DataReceived
        If rbAuto.Checked = True Then 'if reading in automatic mode then
            Dim InputBuffer As String = Nothing 'add stuff to the buffer
            ' Mono's ReadExisting waits for new bytes when none are left, so the loop ends once the port's buffer is empty.
            While sp.BytesToRead > 0
                Dim tempBuffer As String = sp.ReadExisting()
                ' Like treats Nothing as an empty pattern, so this matches only when ReadExisting
                ' returned no characters and the receive buffer is drained.
                If tempBuffer Like Nothing Then Exit While 'until we are empty then move on and ouput the buffer
                InputBuffer &= tempBuffer 'we have stuff in the buffer so add it too the buffer
            End While
            'invoke Display on the thread of the output textbox so we can change the output
            Me.txtOutput.BeginInvoke(New StringSubPointer(AddressOf Display), New Object() {InputBuffer})
        End If
    End Sub
    'we reach this method after the above code has invoked the delegate
    Private Sub Display(Buffer As String)
        Me.txtOutput.Text &= Buffer
    End Sub

    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Close does nothing when the port is already closed.
        sp.Close() 'close the port if it is open
    End Sub
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnManualRead.Enabled = False 'disble the manual read button becase we prolly want to read automatically
        For Each port As String In My.Computer.Ports.SerialPortNames
            spList.Items.Add(port) 'the port list is a comboBox
        Next
        ' SelectedIndex = 0 would throw on an empty list, so it is set only when at least one port
        ' was found.
        If spList.Items.Count > 0 Then
            spList.SelectedIndex = 0 'seleect the first index the comboBox which is the first left most active port
        End If
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        If spList.SelectedItem Is Nothing Then 'no port was detected, or the name typed is not one of them
            MessageBox.Show("No serial port is available!")
            Exit Sub
        End If
        Try
            If sp.IsOpen = True Then ' because i realy don't know why i have chosen to close the port and restart it, in the case that I run the bnOpen_Click method the second time
                MessageBox.Show("Poert Is alredy open, we will restart it!") 'this also allows me to change opt without needing to close the port
                ' PortName cannot be changed while the port is open, so the port is closed before the
                ' new settings are applied.
                sp.Close() 'close the port
                sp.PortName = spList.SelectedItem.ToString 'set the new port name from the active port comboBox
                ' The text is converted to an integer here, so text that is not a number throws.
                sp.BaudRate = txtBaudRate.Text 'set the baud rate
                sp.Open() 'reopen the port
            Else 'if we have not yet opened the port the set the port name and baud rate
                sp.PortName = spList.SelectedItem.ToString
                sp.BaudRate = txtBaudRate.Text
                sp.Open()
            End If
        Catch ex As Exception 'the baud rate is not a number, or the port cannot be opened
            MessageBox.Show(ex.Message)
        End Try
        If sp.IsOpen = True Then 'if the port can open then we want to let the user close this comm sess with out closeing the app
            btnClose.Enabled = True
            btnOpen.Enabled = False
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        sp.Close() 'close the port
        btnClose.Enabled = False 'set as neccasary
        btnOpen.Enabled = True
    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        If sp.IsOpen = False Then 'nothing can be written before a port is open
            MessageBox.Show("Open a port first!")
            Exit Sub
        End If
        ' NewLine must be set before WriteLine, because WriteLine appends it after the text. An
        ' endChar of 13 sends the text followed by a carriage return.
        sp.NewLine = Chr(My.Settings.endChar) 'The following line just needed to be ran so that every instruction after runs smootly and my methode of changing endg byte only works if I do this line first
        sp.WriteLine(txtWrite.Text) 'Write the text to the serial port
    End Sub

    Private Sub rdManual_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdManual.CheckedChanged
        btnManualRead.Enabled = True 'if manula reading is supported then we want the bnt on
    End Sub

    Private Sub rbAuto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAuto.CheckedChanged
        btnManualRead.Enabled = False 'disable the button if auto reading is supported that way the user will not messs with the flow of reading
    End Sub

    Private Sub btnManualRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManualRead.Click
        If sp.BytesToRead > 0 Then Display(sp.ReadExisting()) 'add what the port has received to the output
    End Sub

    Private Sub btnClearBuffer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearBuffer.Click
        txtOutput.Text = "" 'clear the output area when we hit the clear buffer button
    End Sub

    Private Sub btnConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfig.Click
        Config.ShowDialog() 'show the configg window when the config button is clicekd
    End Sub
End Class
