Imports FTD2XX_NET

''' <summary>
''' An FTDI USB device, driven through FTDI's managed D2XX API. Each call sets FT_Status to the
''' status that the driver answered, where 0 (FT_OK) is success.
''' </summary>
Public Class FTDIUSBDevice
    Private ftdiDevice As New FTDI

    Public FT_Status As FTDI.FT_STATUS = FTDI.FT_STATUS.FT_OK

    Public Sub Open_USB_Device_By_Index(ByVal index As Integer)
        FT_Status = ftdiDevice.OpenByIndex(CUInt(index))
    End Sub

    Public Sub Open_USB_Device_By_Description(ByVal description As String)
        FT_Status = ftdiDevice.OpenByDescription(description)
    End Sub

    Public Sub Reset_USB_Device()
        FT_Status = ftdiDevice.ResetDevice()
    End Sub

    ''' <summary>
    ''' Empties the driver's receive buffer, the data coming in from the device.
    ''' </summary>
    Public Sub Purge_USB_Device_In()
        FT_Status = ftdiDevice.Purge(FTDI.FT_PURGE.FT_PURGE_RX)
    End Sub

    ''' <summary>
    ''' Empties the driver's transmit buffer, the data going out to the device.
    ''' </summary>
    Public Sub Purge_USB_Device_Out()
        FT_Status = ftdiDevice.Purge(FTDI.FT_PURGE.FT_PURGE_TX)
    End Sub

    Public Sub Close_USB_Device()
        FT_Status = ftdiDevice.Close()
    End Sub

    Public Sub Write_USB_Device(ByVal buffer() As Byte)
        Dim bytesWritten As UInteger = 0
        FT_Status = ftdiDevice.Write(buffer, buffer.Length, bytesWritten)
    End Sub

    ''' <summary>
    ''' The number of bytes waiting in the receive queue.
    ''' </summary>
    Public Function Get_USB_Device_RxQueue() As Integer
        Dim bytesInQueue As UInteger = 0
        FT_Status = ftdiDevice.GetRxBytesAvailable(bytesInQueue)
        Return CInt(bytesInQueue)
    End Function

    ''' <summary>
    ''' Reads up to count bytes into buffer and returns how many came.
    ''' </summary>
    Public Function Read_USB_Device(ByVal buffer() As Byte, ByVal count As Integer) As Integer
        Dim bytesRead As UInteger = 0
        FT_Status = ftdiDevice.Read(buffer, CUInt(count), bytesRead)
        Return CInt(bytesRead)
    End Function
End Class
