' Stand-in for the controller's hardware I/O library (PACNET): these machines have no
' controller bus, so this simulates one. UART.Open loads the modules from the text file named
' by the environment variable PACNET_MODULES, one line a channel: slot port channel value serial
' (value with a dot as decimal mark, serial optional). Unset or missing file: no modules.

Public Class UART
    Friend Shared Buses As New Dictionary(Of IntPtr, Dictionary(Of Integer, SortedDictionary(Of Integer, String())))
    Private Shared lastHandle As Integer

    ''' <summary>
    ''' The connection argument is ignored here and modules come only from the file, whereas the
    ''' real library opens the port that the connection string names.
    ''' </summary>
    Public Shared Function Open(ByVal connection As String) As IntPtr
        Dim modules As New Dictionary(Of Integer, SortedDictionary(Of Integer, String()))
        Dim path As String = Environment.GetEnvironmentVariable("PACNET_MODULES")
        If Not String.IsNullOrEmpty(path) AndAlso IO.File.Exists(path) Then
            For Each line As String In IO.File.ReadAllLines(path)
                Dim parts() As String = line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                If parts.Length = 0 Then Continue For
                Dim address As Integer = PAC_IO.PAC_DAISY_CHAIN_WIRING_MODULE_PORT(Integer.Parse(parts(0)), Integer.Parse(parts(1)))
                If Not modules.ContainsKey(address) Then modules(address) = New SortedDictionary(Of Integer, String())
                modules(address)(Integer.Parse(parts(2))) = parts
            Next
        End If
        lastHandle += 1
        Dim handle As New IntPtr(lastHandle)
        Buses(handle) = modules
        Return handle
    End Function

    Public Shared Sub Close(ByVal handle As IntPtr)
        Buses.Remove(handle)
    End Sub
End Class

Public Class PAC_IO
    Public Shared Function PAC_DAISY_CHAIN_WIRING_MODULE_PORT(ByVal slot As Integer, ByVal port As Integer) As Integer
        Return slot * 256 + port
    End Function

    Private Shared Function FindModule(ByVal handle As IntPtr, ByVal address As Integer) As SortedDictionary(Of Integer, String())
        Dim modules As Dictionary(Of Integer, SortedDictionary(Of Integer, String())) = Nothing
        Dim channels As SortedDictionary(Of Integer, String()) = Nothing
        If UART.Buses.TryGetValue(handle, modules) Then modules.TryGetValue(address, channels)
        Return channels
    End Function

    Private Shared Function ChannelValue(ByVal parts() As String) As Single
        Return Single.Parse(parts(3), Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Shared Function ReadAI(ByVal handle As IntPtr, ByVal address As Integer, ByVal channel As Integer, ByVal totalChannel As Integer, ByRef value As Single) As Boolean
        Dim channels As SortedDictionary(Of Integer, String()) = FindModule(handle, address)
        If channels Is Nothing OrElse channel < 0 OrElse channel >= totalChannel OrElse Not channels.ContainsKey(channel) Then Return False
        value = ChannelValue(channels(channel))
        Return True
    End Function

    Public Shared Function ReadAIAllExt(ByVal handle As IntPtr, ByVal address As Integer, ByVal values() As Single, ByVal count As Integer, ByRef validChannel As Integer) As Boolean
        Dim channels As SortedDictionary(Of Integer, String()) = FindModule(handle, address)
        If channels Is Nothing Then Return False
        validChannel = 0
        For Each parts As String() In channels.Values
            If validChannel = count Then Exit For
            values(validChannel) = ChannelValue(parts)
            validChannel += 1
        Next
        Return True
    End Function

    Public Shared Function ReadAISensorSerialNumber(ByVal handle As IntPtr, ByVal slot As Integer, ByVal port As Integer, ByVal channel As Integer, ByVal serial() As Byte, ByVal length As Integer) As Boolean
        Array.Clear(serial, 0, length)
        Dim channels As SortedDictionary(Of Integer, String()) = FindModule(handle, PAC_DAISY_CHAIN_WIRING_MODULE_PORT(slot, port))
        If channels Is Nothing OrElse Not channels.ContainsKey(channel) OrElse channels(channel).Length < 5 Then Return False
        Dim bytes() As Byte = Text.Encoding.ASCII.GetBytes(channels(channel)(4))
        Array.Copy(bytes, serial, Math.Min(bytes.Length, length))
        Return True
    End Function
End Class
