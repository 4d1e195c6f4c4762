' Lists serial flow-control modes: none, software XON/XOFF, or hardware RTS/CTS or DTR/DSR.
Option Strict On
Option Explicit On 
Namespace Telsano.Comm
    Public Enum AwHandshake
        None = 0
        XOnXOff = 1
        RtsCts = 2
        DtrDsr = 3
    End Enum
End Namespace
