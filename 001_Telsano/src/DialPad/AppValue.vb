Option Strict On
Option Explicit On 
Namespace DialPad
	''' <summary>
	''' Values this copy is built with.
	''' </summary>
	Public Structure AppValue
		''' <summary>
		''' A Structure must declare at least one instance field. This one only lets the constant
		''' compile.
		''' </summary>
		Private dummy As String
		Public Const LicenseKey As String = "DP48-LE72-K9Q3-5TWX"
	End Structure
End Namespace
