' Fills the statistics labels for the vehicle in nCurrentVehId from modStatistics figures and the
' unit names kept in progSettings. It also routes the Enter key in the maintenance, fuel and
' manager lists to their edit routines, and a double-click on the odometer label shows the
' unit-conversion button.
Option Strict Off
Option Explicit On

Partial Public Class frmVehicle
	Inherits System.Windows.Forms.Form
	Private Sub LoadStatistics()
		Dim sUnitOfVolume As String
		Dim sUnitOfMeasure As String
		' Default unit names are used when no setting is stored; they are both spliced into
		' captions and appended to values.
		sUnitOfVolume = progSettings.GetSetting("Misc", "UnitOfVolume", "gallon")
		sUnitOfMeasure = progSettings.GetSetting("Misc", "UnitOfMeasure", "mile")
		
		' The "Standard" format gives two decimals with thousands separators. The suffix comes
		' from its own FuelEconomy setting, so changing the volume or distance unit does not
		' change it.
		lblFuelEconomy.Text = Format(modStatistics.FuelEconomy(Me.nCurrentVehId), "Standard") & " " & progSettings.GetSetting("Misc", "FuelEconomy", "mpg")
		lblAvgPriceLabel.Text = "Average Cost per " & sUnitOfVolume & ":"
		lblAvgPricePerFuel.Text = FormatCurrency(modStatistics.FuelAvgCost(Me.nCurrentVehId))
		lblAvgCostDistLabel.Text = "Average Cost per " & sUnitOfMeasure & ":"
		lblAvgCostDist.Text = FormatCurrency(modStatistics.FuelAvgTravelCost(Me.nCurrentVehId))
		' The "(s)" suffix is literal, so 12.5 shows as "12.50 gallon(s)".
		lblFuelTotalVolume.Text = Format(modStatistics.FuelTotalVolume(Me.nCurrentVehId), "Standard") & " " & sUnitOfVolume & "(s)"
        lblFuelTotalCost.Text = FormatCurrency(modStatistics.FuelTotalCost(Me.nCurrentVehId))
		lblFuelFillups.Text = CStr(modStatistics.FuelTotalCount(Me.nCurrentVehId))
		
		lblTotalMnt.Text = CStr(modStatistics.MntTotalCount(Me.nCurrentVehId))
        lblMntTotalCost.Text = FormatCurrency(modStatistics.MntTotalCost(Me.nCurrentVehId))
		lblMntCostPerDistLabel.Text = "Cost per " & sUnitOfMeasure & ":"
        lblMntCostPerDist.Text = FormatCurrency(modStatistics.MntAvgCost(Me.nCurrentVehId))
        lblOperatingCostLbl.Text = "Operating Cost per " & sUnitOfMeasure & ":"
        lblOperatingCost.Text = FormatCurrency(modStatistics.CostPerDist(Me.nCurrentVehId))
	End Sub
	Private Sub lblVehOdometer_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblVehOdometer.DoubleClick
		' Nothing here hides it again.
		tbtnUnitConversion.Visible = True
	End Sub
    Private Sub lstMaintenance_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lstMaintenance.KeyPress
        ' The Enter key arrives as character 13. The handler leaves e.Handled unset.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            EditMaintenanceLogic()
        End If
    End Sub
    Private Sub lstFuel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lstFuel.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            EditFuelLogic()
        End If
    End Sub
    Private Sub lstManager_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lstManager.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            EditMgrLogic()
        End If
    End Sub
End Class
