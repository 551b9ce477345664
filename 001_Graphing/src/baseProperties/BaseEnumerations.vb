' Enumerations for key placement, bar orientation and a chart value mode.
Namespace baseProperties
	Public Enum Location
		Right = 1
		bottom = 2
	End Enum

	Public Enum BarTypes
		Horizontal = 1
		Vertical = 2
	End Enum

	Public Enum ChartType
		ValuePercent = 1
		ValueTotal = 2
	End Enum
End Namespace
