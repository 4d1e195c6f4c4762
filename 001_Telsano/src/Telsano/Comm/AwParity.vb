' Lists serial parity modes numbered 0 to 4, with None as the zero default.
Option Strict On
Option Explicit On 
Namespace Telsano.Comm
    Public Enum AwParity
        None = 0
        Odd = 1
        Even = 2
        Mark = 3
        Space = 4
    End Enum
End Namespace
