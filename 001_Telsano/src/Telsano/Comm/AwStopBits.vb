' Lists stop-bit settings as codes 0 to 2, not counts, so One is zero.
Option Strict On
Option Explicit On 
Namespace Telsano.Comm
    Public Enum AwStopBits
        One = 0
        OnePointFive = 1
        Two = 2
    End Enum
End Namespace
