' Converts one vehicle's distance records between miles and kilometres, and optionally its fuel
' volumes between gallons and litres, by passing the vehicle ID and the checked record groups to
' conversion routines; the dialog then closes with OK, while Cancel closes without converting.
Option Strict On
Option Explicit On 

Imports System.Windows.Forms

Public Class frmUnitConversion

   ''' <summary>
   ''' Set once by the constructor; every conversion call acts on this vehicle.
   ''' </summary>
   Private VehID As Int64

   Public Sub New(ByVal pVehID As Int64)
      MyBase.New()

      'This call is required by the Windows Form Designer.
      InitializeComponent()

      'Add any initialization after the InitializeComponent() call
      VehID = pVehID
   End Sub

   Private Sub btnConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConvert.Click
      Dim bTrue As Boolean = True
      Cursor = Cursors.WaitCursor
      ' One of the two distance directions always runs; only the fuel-volume conversion is
      ' optional.
      If rdoMiToKm.Checked = bTrue Then
         ConvertVehMileToKm(VehID, chkMnt.Checked, chkFuel.Checked, chkWarr.Checked, chkMgr.Checked, chkVeh.Checked)
      Else
         ConvertVehKmToMile(VehID, chkMnt.Checked, chkFuel.Checked, chkWarr.Checked, chkMgr.Checked, chkVeh.Checked)
      End If
      If chkFuelVolume.Checked = bTrue Then
         If rdoGalToLi.Checked = bTrue Then
            ConvertVehGallonsToLi(VehID)
         Else
            ConvertVehLiToGallons(VehID)
         End If
      End If
      Cursor = Cursors.Default
      Me.DialogResult = DialogResult.OK : Me.Close()
   End Sub

   Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
      Me.DialogResult = DialogResult.Cancel : Me.Close()
   End Sub

   Private Sub chkFuelVolume_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFuelVolume.CheckedChanged
      ' The gallon/litre direction choice is usable only while fuel-volume conversion is checked.
      grpFuelVolume.Enabled = chkFuelVolume.Checked
   End Sub
End Class
