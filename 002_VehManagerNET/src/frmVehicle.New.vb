Option Strict Off
Option Explicit On 

Partial Public Class frmVehicle
	Inherits System.Windows.Forms.Form
	'Local variables
	Dim bCreateMntColumns As Boolean = True ' These variables control one time additions of columns
	Dim bCreateFuelColumns As Boolean = True ' on the list views.
	Dim bCreateMngColumns As Boolean = True
	Dim bChanges As Boolean = False 'Are there changes on the values
	Dim bLoading As Boolean = True 'Is the data loading
	''' <summary>
	''' Maintenance and fuel lists start in descending order on column 0, and the manager list
	''' starts ascending.
	''' </summary>
	Dim sMntLastSortedDir As String = "DESC" 'Direction to sort
	Dim nMntLastSorted As Integer = 0
	Dim sFuelLastSortedDir As String = "DESC"
	Dim nFuelLastSorted As Integer = 0
	Dim sMgrLastSortedDir As String = "ASC"
	Dim nMgrLastSorted As Integer = 0

	'State vehicle ID
	Public Sub New(ByVal pVehID As Integer)
		MyBase.New()

		InitializeComponent()

		Cursor = System.Windows.Forms.Cursors.WaitCursor

		' bLoading is already True from its initializer. It is set again here and stays True until
		' all three loads finish.
		bLoading = True
		' pVehID goes only to LoadVehicleRecords. The warranty and insurance loads take no ID.
		LoadVehicleRecords(pVehID)
		LoadWarrantyInfo()
		LoadInsuranceInfo()
		bLoading = False

		Cursor = System.Windows.Forms.Cursors.Default
	End Sub

	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		' The component container is released only on an explicit dispose. The base class is
		' always disposed.
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Controls

End Class
