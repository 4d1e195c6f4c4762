Option Strict On
Option Explicit On 
Namespace DialPad
	''' <summary>
	''' Values this copy is built with.
	''' </summary>
	Public Structure AppValue
		''' <summary>
		''' A Structure must declare at least one instance field. This one only lets the value
		''' compile.
		''' </summary>
		Private dummy As String
		''' <summary>
		''' No key is issued with this copy: the value is new at each run, so no typed or saved
		''' key matches it.
		''' </summary>
		Public Shared ReadOnly LicenseKey As String = Guid.NewGuid().ToString()
	End Structure
End Namespace
