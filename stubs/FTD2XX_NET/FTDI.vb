' Stand-in for FTDI's managed D2XX driver (class FTDI of FTD2XX_NET.dll): only the members that
' FTDIUSBDevice calls, answering with FTDI's status values. One device is attached, the quad servo
' board at index 0 with the description "QUAD_SERVO_0 B"; what is written to it goes to
' QuadServoBoard one carriage-return line at a time, and the board's replies wait in the receive
' queue to be read.
Public Class FTDI
    Public Enum FT_STATUS
        FT_OK = 0
        FT_INVALID_HANDLE = 1
        FT_DEVICE_NOT_FOUND = 2
    End Enum

    Public Class FT_PURGE
        Public Const FT_PURGE_RX As Byte = 1
        Public Const FT_PURGE_TX As Byte = 2
    End Class

    Private Const BoardIndex As UInteger = 0
    Private Const BoardDescription As String = "QUAD_SERVO_0 B"

    Private board As New QuadServoBoard
    Private isOpen As Boolean = False
    Private txLine As New List(Of Byte)
    Private rxBytes As New Queue(Of Byte)

    Public Function OpenByIndex(ByVal index As UInteger) As FT_STATUS
        Return Open(index = BoardIndex)
    End Function

    Public Function OpenByDescription(ByVal description As String) As FT_STATUS
        Return Open(description = BoardDescription)
    End Function

    Private Function Open(ByVal found As Boolean) As FT_STATUS
        If Not found Then Return FT_STATUS.FT_DEVICE_NOT_FOUND
        isOpen = True
        Return FT_STATUS.FT_OK
    End Function

    Public Function ResetDevice() As FT_STATUS
        Return Purge(FT_PURGE.FT_PURGE_RX Or FT_PURGE.FT_PURGE_TX)
    End Function

    Public Function Purge(ByVal purgemask As UInteger) As FT_STATUS
        If Not isOpen Then Return FT_STATUS.FT_INVALID_HANDLE
        If (purgemask And FT_PURGE.FT_PURGE_RX) <> 0 Then rxBytes.Clear()
        If (purgemask And FT_PURGE.FT_PURGE_TX) <> 0 Then txLine.Clear()
        Return FT_STATUS.FT_OK
    End Function

    Public Function Close() As FT_STATUS
        If Not isOpen Then Return FT_STATUS.FT_INVALID_HANDLE
        isOpen = False
        Return FT_STATUS.FT_OK
    End Function

    Public Function Write(ByVal dataBuffer() As Byte, ByVal numBytesToWrite As Integer, ByRef numBytesWritten As UInteger) As FT_STATUS
        numBytesWritten = 0
        If Not isOpen Then Return FT_STATUS.FT_INVALID_HANDLE
        For i As Integer = 0 To numBytesToWrite - 1
            ' This stub answers inside Write: each carriage return hands the line to the board and
            ' queues its reply at once, so the receive queue is filled before Write returns. With
            ' the real chip, the bytes go out over USB and any reply arrives later.
            If dataBuffer(i) = 13 Then
                Dim reply As String = board.Answer(System.Text.Encoding.ASCII.GetString(txLine.ToArray())) & vbCr
                For Each b As Byte In System.Text.Encoding.ASCII.GetBytes(reply)
                    rxBytes.Enqueue(b)
                Next
                txLine.Clear()
            Else
                txLine.Add(dataBuffer(i))
            End If
            numBytesWritten += 1UI
        Next
        Return FT_STATUS.FT_OK
    End Function

    Public Function GetRxBytesAvailable(ByRef RxQueue As UInteger) As FT_STATUS
        RxQueue = 0
        If Not isOpen Then Return FT_STATUS.FT_INVALID_HANDLE
        RxQueue = CUInt(rxBytes.Count)
        Return FT_STATUS.FT_OK
    End Function

    Public Function Read(ByVal dataBuffer() As Byte, ByVal numBytesToRead As UInteger, ByRef numBytesRead As UInteger) As FT_STATUS
        numBytesRead = 0
        If Not isOpen Then Return FT_STATUS.FT_INVALID_HANDLE
        Do While numBytesRead < numBytesToRead AndAlso rxBytes.Count > 0
            dataBuffer(CInt(numBytesRead)) = rxBytes.Dequeue()
            numBytesRead += 1UI
        Loop
        Return FT_STATUS.FT_OK
    End Function
End Class
