' Stand-in for FTDI's managed D2XX driver (FTD2XX_NET.dll, class FTDI): only the members that the
' program calls, in the driver's shape. Behind it stands SrcAdoModule, a plain stand-in for the
' SRC-ADO module. With a real module, FTDI's own FTD2XX_NET.dll takes the place of this library.
' Settings come from the environment: SRCADO_DEVICES, SRCADO_DESCRIPTION, SRCADO_SERIAL.
Namespace FTD2XX_NET
    Public Class FTDI

        Public Enum FT_STATUS
            FT_OK = 0
            FT_INVALID_HANDLE
            FT_DEVICE_NOT_FOUND
            FT_DEVICE_NOT_OPENED
            FT_IO_ERROR
            FT_INSUFFICIENT_RESOURCES
            FT_INVALID_PARAMETER
            FT_INVALID_BAUD_RATE
            FT_DEVICE_NOT_OPENED_FOR_ERASE
            FT_DEVICE_NOT_OPENED_FOR_WRITE
            FT_FAILED_TO_WRITE_DEVICE
            FT_EEPROM_READ_FAILED
            FT_EEPROM_WRITE_FAILED
            FT_EEPROM_ERASE_FAILED
            FT_EEPROM_NOT_PRESENT
            FT_EEPROM_NOT_PROGRAMMED
            FT_INVALID_ARGS
            FT_OTHER_ERROR
        End Enum

        Private isOpen As Boolean
        Private ReadOnly received As New Queue(Of Byte)

        Private Shared Function Setting(ByVal name As String, ByVal defaultValue As String) As String
            Dim value As String = Environment.GetEnvironmentVariable(name)
            If String.IsNullOrEmpty(value) Then Return defaultValue
            Return value
        End Function

        Private Shared Function DeviceCount() As UInteger
            Dim count As UInteger
            If UInteger.TryParse(Setting("SRCADO_DEVICES", "1"), count) Then Return count
            Return 1
        End Function

        Public Function GetNumberOfDevices(ByRef devcount As UInteger) As FT_STATUS
            devcount = DeviceCount()
            Return FT_STATUS.FT_OK
        End Function

        Public Function OpenByIndex(ByVal index As UInteger) As FT_STATUS
            If index >= DeviceCount() Then Return FT_STATUS.FT_DEVICE_NOT_FOUND
            isOpen = True
            received.Clear()
            Return FT_STATUS.FT_OK
        End Function

        Public Function GetDescription(ByRef Description As String) As FT_STATUS
            If Not isOpen Then Return FT_STATUS.FT_DEVICE_NOT_OPENED
            Description = Setting("SRCADO_DESCRIPTION", "SRC_ADO 4AO 4DO HV3.1")
            Return FT_STATUS.FT_OK
        End Function

        Public Function GetSerialNumber(ByRef SerialNumber As String) As FT_STATUS
            If Not isOpen Then Return FT_STATUS.FT_DEVICE_NOT_OPENED
            SerialNumber = Setting("SRCADO_SERIAL", "FT000001")
            Return FT_STATUS.FT_OK
        End Function

        ' One Write is one whole frame; the module's reply goes into the receive queue.
        Public Function Write(ByVal dataBuffer() As Byte, ByVal numBytesToWrite As Integer, ByRef numBytesWritten As UInteger) As FT_STATUS
            If Not isOpen Then Return FT_STATUS.FT_DEVICE_NOT_OPENED
            Dim frame(numBytesToWrite - 1) As Byte
            Array.Copy(dataBuffer, frame, numBytesToWrite)
            For Each b As Byte In SrcAdoModule.Instance.Exchange(frame)
                received.Enqueue(b)
            Next
            numBytesWritten = CUInt(numBytesToWrite)
            Return FT_STATUS.FT_OK
        End Function

        Public Function GetRxBytesAvailable(ByRef RxQueue As UInteger) As FT_STATUS
            If Not isOpen Then Return FT_STATUS.FT_DEVICE_NOT_OPENED
            RxQueue = CUInt(received.Count)
            Return FT_STATUS.FT_OK
        End Function

        Public Function Read(ByVal dataBuffer() As Byte, ByVal numBytesToRead As UInteger, ByRef numBytesRead As UInteger) As FT_STATUS
            If Not isOpen Then Return FT_STATUS.FT_DEVICE_NOT_OPENED
            numBytesRead = 0
            Do While numBytesRead < numBytesToRead AndAlso received.Count > 0
                dataBuffer(CInt(numBytesRead)) = received.Dequeue()
                numBytesRead += 1UI
            Loop
            Return FT_STATUS.FT_OK
        End Function

        Public Function Close() As FT_STATUS
            If Not isOpen Then Return FT_STATUS.FT_DEVICE_NOT_OPENED
            isOpen = False
            received.Clear()
            Return FT_STATUS.FT_OK
        End Function

    End Class
End Namespace
