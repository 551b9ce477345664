Imports VehManager.NET

' Faults met walking the acceptance as a user.
Public Class WalkTests
    <Fact>
    Public Sub DetailsOpenForAVehicleBoughtAtATimeOfDay()
        TestDb.FreshDatabase()
        Dim t As clsVehicle.typclsVehicle
        t.vehCommon = "Car" : t.vehMake = "" : t.vehModel = "" : t.vehVIN = "" : t.vehPlate = "" : t.vehPurchaseDealer = ""
        t.vehYear = 2000 : t.vehPurchaseDate = #1/2/2020 3:04:05 PM# : t.vehRegExpiration = Today
        Dim f As New frmVehicleEdit(New clsVehicle(t).vehID)
        ' The purchase date carries a time of day, yet the edit form must still open and show that
        ' day, 1/2/2020, in its date picker.
        Assert.Equal(#1/2/2020#, CType(Ctl(f, "dtVehPurchaseDate"), DateTimePicker).Value.Date)
    End Sub
End Class
