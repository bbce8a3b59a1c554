''' <summary>
''' The data tier class against the stand-in.
''' </summary>
<Collection("Database")>
Public Class CarsDataTierClassTests
    Public Sub New()
        StandIn.Seed()
    End Sub

    <Fact>
    Public Sub NewFillsTheDataSetAndUpdateDataSetWritesItsChangesInOrder()
        Dim tier As New CarsDataTierClass()
        Dim data As CarsDataSet = tier.GetDataSet()
        ' GetDataSet returns the same instance on each call, so the edits below are made in the
        ' tier's own data set.
        Assert.Same(data, tier.GetDataSet())
        Assert.Equal({"C", "F"}, (From size As CarsDataSet.CarSizeRow In data.CarSize Select size.SizeCode).ToArray())
        Assert.Equal({"V1", "V2"}, (From vehicle As CarsDataSet.VehicleRow In data.Vehicle Select vehicle.Inv_ID).ToArray())

        data.CarSize.FindBySizeCode("F").Delete()       ' and, by the cascade rule, V2
        Dim mid As CarsDataSet.CarSizeRow = data.CarSize.AddCarSizeRow("Mid", "M", 25, 0.12)
        data.Vehicle.AddVehicleRow("V9", "Kia", "Rio", mid)
        ' One save carries a deleted vehicle, a deleted size, a new size and a vehicle of that
        ' size; the rows read back show that V2 went before F and M went before V9, as the foreign
        ' key needs.
        tier.UpdateDataSet(data)
        Assert.Equal({"Compact C", "Mid M"}, StandIn.Rows("SELECT Size, SizeCode FROM dbo.CarSize ORDER BY SizeCode"))
        Assert.Equal({"V1 C", "V9 M"}, StandIn.Rows("SELECT Inv_ID, CarSize FROM dbo.Vehicle ORDER BY Inv_ID"))

        ' each later save sends only what changed since the one before
        Using answer As New MessageBoxAnswer("OK", "OK")
            data.Vehicle.FindByInv_ID("V9").Delete()
            tier.UpdateDataSet(data)
            data.Vehicle.FindByInv_ID("V1").Model = "Fiesta"
            tier.UpdateDataSet(data)
            ' No box came up, so neither later save sent again the rows that the save before it
            ' had accepted.
            Assert.Empty(answer.Texts)
        End Using
        Assert.False(data.HasChanges)
        Assert.Equal({"V1 Fiesta"}, StandIn.Rows("SELECT Inv_ID, Model FROM dbo.Vehicle"))
    End Sub

    <Fact>
    Public Sub UpdateDataSetShowsADatabaseErrorInAMessageBox()
        Dim tier As New CarsDataTierClass()
        Dim data As CarsDataSet = tier.GetDataSet()
        ' Changing the rate in the database after the fill makes the adapter's update of C match
        ' no row, which is a concurrency violation; UpdateDataSet shows it instead of throwing,
        ' and the other writer's 99 is kept.
        StandIn.Query("UPDATE dbo.CarSize SET DailyRate = 99 WHERE SizeCode = 'C'")
        data.CarSize.FindBySizeCode("C").DailyRate = 21
        Using answer As New MessageBoxAnswer("OK")
            tier.UpdateDataSet(data)
            Assert.Contains("Concurrency violation", answer.Texts.Single())
        End Using
        Assert.Equal({"99"}, StandIn.Rows("SELECT DailyRate FROM dbo.CarSize WHERE SizeCode = 'C'"))
    End Sub
End Class
