Imports VehManager.NET

Public Class DataTests
    <Fact>
    Public Sub VehicleRoundTrip()
        TestDb.FreshDatabase()
        Dim t As New clsVehicle.typclsVehicle
        t.vehCommon = "Blue car" : t.vehMake = "Ford" : t.vehPurchaseDate = #3/14/2003# : t.vehRegExpiration = #12/31/2025#
        Dim v As New clsVehicle(t)
        Dim v2 As New clsVehicle(CShort(v.vehID))
        Assert.Equal(#3/14/2003#, v2.vehPurchaseDate)
        Assert.Equal(v.vehID, GetVehID("BLUE CAR"))
    End Sub
End Class
