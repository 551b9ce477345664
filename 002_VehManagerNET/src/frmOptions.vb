''' <summary>
''' An options dialog that reads tab appearance, unit names and warning thresholds from progSettings
''' when it opens, lets the user edit them, and writes them back when OK is pressed. On load,
''' appearance, units and miscellaneous values are read in that order. Saving happens only after
''' Validation passes, and the dialog result tells the caller whether anything was saved. The three
''' appearance radio buttons all call SetTabExample, so the sample tab control previews the choice
''' as it changes. After saving, the shared bAutoRefreshLists flag is refreshed from the stored
''' setting.
''' </summary>
Public Class frmOptions

  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

  End Sub

  ''' <summary>
  ''' Any stored value other than "Normal" or "Buttons" selects flat buttons. The explicit
  ''' SetTabExample call keeps the preview in step when the chosen radio button was already checked
  ''' and so raises no CheckedChanged event.
  ''' </summary>
  Private Sub LoadAppearance()
    Dim sAppearance As String

    sAppearance = progSettings.GetSetting("Vehicle", "TabAppearance", "Normal")
    If sAppearance = "Normal" Then
      rdoNormal.Checked = True
    ElseIf sAppearance = "Buttons" Then
      rdoButtons.Checked = True
    Else
      rdoFlatButtons.Checked = True
    End If
    SetTabExample()
  End Sub

  Private Sub LoadMisc()
    txtWarningDays.Text = progSettings.GetSetting("Manager", "DaysWarning", "7")
    txtWarningDistance.Text = progSettings.GetSetting("Manager", "DistWarning", "500")
    ' The stored "TRUE"/"FALSE" strings are converted to Boolean implicitly, so a stored value
    ' that is not a Boolean string would fail here.
    chkColorRow.Checked = progSettings.GetSetting("Manager", "ColorRow", "FALSE")
    chkAutoRefreshLists.Checked = progSettings.GetSetting("Misc", "AutoRefreshLists", "TRUE")
  End Sub

  Private Sub LoadUnits()
    Dim sDistance As String = progSettings.GetSetting("Misc", "UnitOfMeasure", "mile")
    txtUnitOfMeasure.Text = sDistance
    Dim sEconomy As String
    Dim sVolume As String = progSettings.GetSetting("Misc", "UnitOfVolume", "gallon")
    txtFuelVolumeUnit.Text = sVolume
    sEconomy = progSettings.GetSetting("Misc", "FuelEconomy", "mpg")
    txtFuelEconomy.Text = sEconomy
  End Sub

  Private Sub SaveAppearance()
    Dim sAppearance As String

    If rdoNormal.Checked = True Then
      sAppearance = "Normal"
    ElseIf rdoButtons.Checked = True Then
      sAppearance = "Buttons"
    Else
      ' The exact text saved here does not matter on reload, since LoadAppearance treats anything
      ' unrecognised as flat buttons.
      sAppearance = "Flat Buttons"
    End If
    progSettings.SaveSetting("Vehicle", "TabAppearance", sAppearance)
  End Sub

  Private Sub SaveUnits()
    progSettings.SaveSetting("Misc", "UnitOfMeasure", txtUnitOfMeasure.Text)
    progSettings.SaveSetting("Misc", "UnitOfVolume", txtFuelVolumeUnit.Text)
    progSettings.SaveSetting("Misc", "FuelEconomy", txtFuelEconomy.Text)
  End Sub

  Private Sub SaveMisc()
    progSettings.SaveSetting("Manager", "DaysWarning", txtWarningDays.Text)
    progSettings.SaveSetting("Manager", "DistWarning", txtWarningDistance.Text)
    If chkColorRow.Checked = True Then
      progSettings.SaveSetting("Manager", "ColorRow", "TRUE")
    Else
      progSettings.SaveSetting("Manager", "ColorRow", "FALSE")
    End If
    If chkAutoRefreshLists.Checked = True Then
      progSettings.SaveSetting("Misc", "AutoRefreshLists", "TRUE")
    Else
      progSettings.SaveSetting("Misc", "AutoRefreshLists", "FALSE")
    End If
  End Sub

  ''' <summary>
  ''' Switching buttons raises CheckedChanged on both the old and the new button, so the preview may
  ''' be refreshed twice per click, with the same result.
  ''' </summary>
  Private Sub rdoFlatButtons_CheckedChanged(ByVal sender As Object, _
  ByVal e As System.EventArgs) Handles rdoFlatButtons.CheckedChanged
    SetTabExample()
  End Sub

  Private Sub rdoButtons_CheckedChanged(ByVal sender As Object, _
  ByVal e As System.EventArgs) Handles rdoButtons.CheckedChanged
    SetTabExample()
  End Sub

  Private Sub rdoNormal_CheckedChanged(ByVal sender As Object, _
  ByVal e As System.EventArgs) Handles rdoNormal.CheckedChanged
    SetTabExample()
  End Sub

  ''' <summary>
  ''' If no radio button is checked, the example keeps its current appearance.
  ''' </summary>
  Private Sub SetTabExample()
    If rdoNormal.Checked = True Then
      tabExample.Appearance = TabAppearance.Normal
    ElseIf rdoButtons.Checked = True Then
      tabExample.Appearance = TabAppearance.Buttons
    ElseIf rdoFlatButtons.Checked = True Then
      tabExample.Appearance = TabAppearance.FlatButtons
    End If
  End Sub

  Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
    ' Validation shows its own message, so a failed check leaves the dialog open with nothing
    ' saved.
    If Validation() = False Then Exit Sub
    SaveAppearance()
    SaveUnits()
    SaveMisc()
    ' This reads back the just-saved string, so the global matches what is now stored.
    bAutoRefreshLists = progSettings.GetSetting("Misc", "AutoRefreshLists", "TRUE")
    Me.DialogResult = DialogResult.OK
  End Sub

  ''' <summary>
  ''' Only emptiness is checked, in field order, stopping at the first empty box so that just one
  ''' message appears. Non-numeric day or distance text passes.
  ''' </summary>
  Private Function Validation() As Boolean
    If txtUnitOfMeasure.Text = "" Then
      MsgBox("Please enter the unit of measure for distance. (mile, kilometer, etc.)", _
      MsgBoxStyle.Exclamation)
      Return False
    ElseIf txtFuelVolumeUnit.Text = "" Then
      MsgBox("Please enter the units for fuel volume. (gallon, liter, etc.)", _
      MsgBoxStyle.Exclamation)
      Return False
    ElseIf txtFuelEconomy.Text = "" Then
      MsgBox("Please enter the unit for fuel economy. (mpg, kpl, etc.)", _
      MsgBoxStyle.Exclamation)
      Return False
    ElseIf txtWarningDays.Text = "" Then
      MsgBox("Please enter the number of days for the Task Manager warning.", _
      MsgBoxStyle.Exclamation)
      Return False
    ElseIf txtWarningDistance.Text = "" Then
      MsgBox("Please enter the distance for the Task Manager warning.", _
      MsgBoxStyle.Exclamation)
      Return False
    Else
      Return True
    End If
  End Function

  ''' <summary>
  ''' Settings are reloaded each time the form loads, so edits from a cancelled session do not carry
  ''' over.
  ''' </summary>
  Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Me.LoadAppearance()
    Me.LoadUnits()
    Me.LoadMisc()
  End Sub

  Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    Me.DialogResult = DialogResult.Cancel
    Me.Close()
  End Sub
End Class
