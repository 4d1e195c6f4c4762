Option Strict On
Option Explicit On

Imports System.IO.Ports

Namespace Telsano.Comm
    ''' <summary>
    ''' The modem's serial port "COM" + PortNumber, at 9600 baud, 8 data bits, no parity, one stop
    ''' bit and no handshake.
    ''' </summary>
    Public Class AwCommLE

        Private _portNumber As Integer
        ''' <summary>
        ''' Nothing until the port is opened.
        ''' </summary>
        Private _port As SerialPort = Nothing
        Private _dataBits As AwDataBits = AwDataBits.Eight
        Private _parity As AwParity = AwParity.None
        Private _stopBits As AwStopBits = AwStopBits.One
        Private _handshake As AwHandshake = AwHandshake.None

        ''' <summary>
        ''' 3 names the port "COM3".
        ''' </summary>
        Public Property PortNumber() As Integer
            Get
                Return _portNumber
            End Get
            Set(ByVal value As Integer)
                _portNumber = value
            End Set
        End Property

        ' -------------------------------------------------------------------------
        ''' <summary>
        ''' Returns False when the port cannot be opened.
        ''' </summary>
        Public Function OpenPort() As Boolean

            Try
                Dim port As New SerialPort("COM" + _portNumber.ToString(), 9600)
                port.DataBits = CInt(_dataBits)
                port.Parity = CType(_parity, Parity)
                port.StopBits = CType(System.Enum.Parse(GetType(StopBits), _stopBits.ToString()), StopBits)
                port.Handshake = CType(_handshake, Handshake)
                port.Open()
                _port = port
                Return True
            Catch
                Return False
            End Try

        End Function
        ' -------------------------------------------------------------------------
        Public Sub ClosePort()

            If (_port IsNot Nothing) Then
                _port.Close()
            End If
            _port = Nothing

        End Sub
        ' -------------------------------------------------------------------------
        Public Sub ClearReadBuffer()

            _port.DiscardInBuffer()

        End Sub
        ' -------------------------------------------------------------------------
        ''' <summary>
        ''' Sends the text as it is. Nothing is sent while the port is closed.
        ''' </summary>
        Public Sub WriteText(ByVal text As String)

            If (_port IsNot Nothing) Then
                _port.Write(text)
            End If

        End Sub
        ' -------------------------------------------------------------------------
        ''' <summary>
        ''' Returns what has been received so far, or "".
        ''' </summary>
        Public Function ReadText() As String

            Return _port.ReadExisting()

        End Function

    End Class
End Namespace
