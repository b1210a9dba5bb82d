' Two click handlers read analog inputs from an I/O module, each opening a port at the start of
' the click and closing it in Finally. Slot, port, channel and channel-count numbers are parsed
' from the form's controls. One handler shows a single channel's value and sensor serial number in
' text boxes; the other reads all values in one call and writes each channel's value and serial
' number to the console.
Option Explicit On
Imports System.Text

Partial Public Class Form1

    Private Sub Button_readAI_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button_readAI.Click
        Dim ret, slot, port, channel, totalChannel As Integer
        Dim port_AI As IntPtr
        Dim value_AI As Single
        Dim sensorNum(19) As Byte
        value_AI = 0

        port_AI = PACNET.UART.Open("")
        Try
            slot = Convert.ToInt16(Me.comboBox_slot.Text)
            port = Convert.ToInt16(Me.comboBox_port.Text)
            channel = Convert.ToInt16(Me.textBox_channelNum.Text)
            totalChannel = Convert.ToInt16(Me.textBox_totalChannel.Text)

            ' Slot and port go through PAC_DAISY_CHAIN_WIRING_MODULE_PORT for the value read, but
            ' are passed separately to the serial-number read below.
            ret = PACNET.PAC_IO.ReadAI(port_AI, PACNET.PAC_IO.PAC_DAISY_CHAIN_WIRING_MODULE_PORT(slot, port), channel, totalChannel, value_AI)
            Me.textBox_AIValue.Text = value_AI.ToString
            ret = PACNET.PAC_IO.ReadAISensorSerialNumber(port_AI, slot, port, channel, sensorNum, 20)
            ' All 20 bytes are decoded, so any zero padding stays in the shown text.
            Me.textBox_sersorSN.Text = System.Text.Encoding.Default.GetString(sensorNum, 0, 20)
        Catch ex As FormatException
            System.Windows.Forms.MessageBox.Show(ex.Message)
        Finally
            ' Runs even when parsing throws, so the opened port is closed on every path out of the
            ' Try.
            PACNET.UART.Close(port_AI)
        End Try
    End Sub

    Private Sub Button_readAllAI_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button_readAIAll.Click
        Dim ret, slot, totalChannel, port As Integer
        Dim port_AI As IntPtr
        Dim value_AI(19) As Single
        Dim validChannel, i, ValidNum As Integer
        Dim sensorNum(19) As Byte
        Dim sensorStr As String = ""

        port_AI = PACNET.UART.Open("")
        Try
            slot = Convert.ToInt16(Me.comboBox_slot.Text)
            port = Convert.ToInt16(Me.comboBox_port.Text)
            totalChannel = Convert.ToInt16(Me.textBox_totalChannel.Text)
            validChannel = 0
            ValidNum = 0

            ret = PACNET.PAC_IO.ReadAIAllExt(port_AI, PACNET.PAC_IO.PAC_DAISY_CHAIN_WIRING_MODULE_PORT(slot, port), value_AI, 20, validChannel)
            ' Capped at index 19: totalChannel 32 reads channels 0 to 19, and totalChannel 0 runs
            ' no iterations.
            For i = 0 To Math.Min(totalChannel - 1, UBound(value_AI))
                ret = PACNET.PAC_IO.ReadAISensorSerialNumber(port_AI, slot, port, i, sensorNum, 20)
                ValidNum = 20
                ' Cuts the serial number at its first zero byte; a zero at index 8 gives an 8-byte
                ' string, and no zero keeps all 20.
                For byteIndex As Integer = 0 To 19
                    If (sensorNum(byteIndex) = 0) Then
                        ValidNum = byteIndex
                        Exit For
                    End If
                Next byteIndex
                sensorStr = System.Text.Encoding.Default.GetString(sensorNum, 0, ValidNum)

                Console.WriteLine("channel " & i & " ,value : " & value_AI(i) & " [ " & sensorStr & " ]")
            Next i
        Catch ex As FormatException
            System.Windows.Forms.MessageBox.Show(ex.Message)
        Finally
            PACNET.UART.Close(port_AI)
        End Try
    End Sub
End Class
