Module g_mo_FTDI
    Public FT_EEPROM_Description As String              'Beschreibung aus dem EEPROM des USB-Bausteins
    Public FT_Serial_Number As String                   'Seriennummer des USB-Bausteins

    Private ftdi_device As New FTD2XX_NET.FTDI

    '--- USB-Baustein suchen, den ersten öffnen und Beschreibung/Seriennummer lesen ---------
    Public Sub f_open_FTDI()
        Dim count As UInteger = 0

        DeviceCount = 0
        ftdi_device.GetNumberOfDevices(count)
        If count = 0 Then Exit Sub
        If ftdi_device.OpenByIndex(0) <> FTD2XX_NET.FTDI.FT_STATUS.FT_OK Then Exit Sub

        DeviceCount = CInt(count)
        ftdi_device.GetDescription(FT_EEPROM_Description)
        ftdi_device.GetSerialNumber(FT_Serial_Number)
    End Sub

    '--- Telegramm senden und die Antwort lesen (A6, Länge, Daten); Nothing bei Fehler ------
    Public Function f_exchange_FTDI(ByVal tx() As Byte) As Byte()
        Dim written, available, count As UInteger
        Dim rx As New List(Of Byte)
        Dim buffer(63) As Byte
        Dim timeout As Date = Now.AddMilliseconds(1000)

        If ftdi_device.Write(tx, tx.Length, written) <> FTD2XX_NET.FTDI.FT_STATUS.FT_OK Then Return Nothing

        Do While rx.Count < 2 OrElse rx.Count < rx(1) + 2
            If Now > timeout Then Return Nothing
            ftdi_device.GetRxBytesAvailable(available)
            If available > 0 Then
                ftdi_device.Read(buffer, CUInt(Math.Min(available, buffer.Length)), count)
                For i As Integer = 0 To CInt(count) - 1
                    rx.Add(buffer(i))
                Next
            Else
                System.Threading.Thread.Sleep(1)
            End If
        Loop
        Return rx.ToArray()
    End Function

    Public Sub f_close_FTDI()
        ftdi_device.Close()
        DeviceCount = 0
    End Sub
End Module
