' Public constants: selection name strings, velocity and size limits, and product and contact
' text. CONST_PI is a Single and carries only about seven significant digits; under Option Strict
' On its F suffix is needed for the literal to be accepted as a Single.
Option Strict On
Option Explicit On

Module modConstants

	'CONSTANTS
	Public Const CONST_PI As Single = 3.1415925F

	''' <summary>
	''' Matching any of these names depends on their exact text, including the spelling "Liquified".
	''' </summary>
	Public Const NAME_REAL_GAS As String = "Gas"
	Public Const NAME_STEAM As String = "Steam"
	Public Const NAME_IDEAL_GAS As String = "Other Gas"
	Public Const NAME_LIQUID As String = "Liquid"
	Public Const NAME_WATER As String = "Water"
	Public Const NAME_OTHER_LIQUID As String = "Other Liquid"
	Public Const NAME_SAT_PRESS As String = "Saturated Pressure"
	Public Const NAME_SAT_TEMP As String = "Saturated Temperature"
	Public Const NAME_STEAM_PT As String = "Superheated"
	Public Const NAME_LIQUEFIED_GAS As String = "Liquified Gas"

	Public Const MAX_1_5_GAS_VEL As Double = 275
	Public Const MAX_1_GAS_VEL As Double = 250
	Public Const MAX_3_4_GAS_VEL As Double = 250
	Public Const MAX_1_2_GAS_VEL As Double = 175

	''' <summary>
	''' These size limits carry no unit of their own; per the notes, the same number serves as
	''' inches or centimetres.
	''' </summary>
	Public Const INSERTION_ID As Double = 1.095  '- (in or cm)
	Public Const LARGEST_INLINE As Double = 1.75 '- (in or cm)
	Public Const SMALLEST_INLINE As Double = 0.5
	Public Const LARGEST_INSERTION As Double = 1.25 '- (in or cm)
	Public Const SMALLEST_INSERTION As Double = 0.5
	Public Const METRIC_TWO_INCH As Double = 51

	Public Const MAX_LIQUID_VEL As Double = 30 '- m/s (fps)
	Public Const MAX_GAS_VEL As Double = 300 '- m/s (fps)

	Public Const MAXIMUM_TEMPERATURE As Double = 750.0

	Public Const NEW_LINE As String = vbCrLf

	Public Const CODE_NAME As String = "Innova"
	''' <summary>
	''' CODE_DESCRIPTION is built from CODE_NAME at compile time, so changing CODE_NAME changes
	''' both.
	''' </summary>
	Public Const CODE_DESCRIPTION As String = CODE_NAME & " Vortex Flow Meter"
	Public Const DATA_SHEET As String = "APPLICATION DATA SHEET"

	Public Const ZENDETEC_NAME As String = "Northwind Flow Company"

	Public Const ZENDETEC_ADDRESS0 As String = "100 Example Road"
	Public Const ZENDETEC_ADDRESS1 As String = "Suite 1"
	Public Const ZENDETEC_CITY As String = "Springfield"
	Public Const ZENDETEC_STATE As String = "Example State"
	Public Const ZENDETEC_POSTAL_CODE As String = "00000"
	Public Const ZENDETEC_COUNTRY As String = "USA"
	''' <summary>
	''' The telephone and fax strings already include their labels, unlike the address parts.
	''' </summary>
	Public Const ZENDETEC_TELEPHONE As String = "Telephone: 555-0100"
	Public Const ZENDETEC_FAX As String = "FAX: 555-0199"

End Module
