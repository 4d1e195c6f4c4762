' Lists the allowed serial data-bit counts; each member's value equals its count.
Option Strict On
Option Explicit On 
Namespace Telsano.Comm
    Public Enum AwDataBits
        Four = 4
        Five = 5
        Six = 6
        Seven = 7
        Eight = 8
    End Enum
End Namespace
