' Holds the DialPad edition names as string constants on a structure, read by name.
Option Strict On
Option Explicit On 
Namespace DialPad
	''' <summary>
	''' Identifier of the DialPad editions.
	''' </summary>
	Public Structure AppEdition
		''' <summary>
		''' A VB structure must declare an instance member, and constants are shared, so this field
		''' meets that rule.
		''' </summary>
		Private dummy As String
		Public Const LightEdition As String = "Light Edition"
		Public Const StandardEdition As String = "Standard Edition"
		Public Const ProfessionalEdition As String = "Professional Edition"
	End Structure
End Namespace
