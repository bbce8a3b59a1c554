''' <summary>
''' The car size table adapter's calls against the stand-in.
''' </summary>
<Collection("Database")>
Public Class CarSizeTableAdapterTests
    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own adapter, and the
    ''' constructor reseeds the two sizes, Compact C and Full F, before the test runs.
    ''' </summary>
    Private ReadOnly adapter As New CarsDataSetTableAdapters.CarSizeTableAdapter()

    Public Sub New()
        StandIn.Seed()
    End Sub

    Private Function Sizes() As String()
        Return (From size As CarsDataSet.CarSizeRow In adapter.GetData() Select String.Join(" ", size.ItemArray)).ToArray()
    End Function

    <Fact>
    Public Sub GetDataAndInsertUpdateDeleteByValues()
        Assert.Equal({"Compact C 20.5 0.1", "Full F 30 0.15"}, Sizes())
        Assert.Equal(1, adapter.Insert("Mid", "M", 25, 0.12))
        Assert.Equal(1, adapter.Update("Midsize", "M", 26, 0.12, "Mid", "M", 25, 0.12))
        Assert.Equal({"Compact C 20.5 0.1", "Full F 30 0.15", "Midsize M 26 0.12"}, Sizes())
        Assert.Equal(1, adapter.Delete("Midsize", "M", 26, 0.12))
        Assert.Equal({"Compact C 20.5 0.1", "Full F 30 0.15"}, Sizes())
    End Sub

    <Fact>
    Public Sub UpdateAndDeleteMatchOriginalNullsButNotChangedValues()
        Assert.Equal(1, adapter.Insert(Nothing, "N", Nothing, Nothing))
        ' Update and Delete take the new values first and then the original ones, and they count a
        ' row only where every original value matches: the original 99 and 0.2 match nothing and
        ' give 0, while originals of Nothing still find the row inserted with nulls.
        Assert.Equal(0, adapter.Update("Compact", "C", 21, 0.1, "Compact", "C", 99, 0.1))
        Assert.Equal(0, adapter.Delete("Compact", "C", 20.5, 0.2))
        Assert.Equal(1, adapter.Delete(Nothing, "N", Nothing, Nothing))
        Assert.Equal({"Compact C 20.5 0.1", "Full F 30 0.15"}, Sizes())
    End Sub
End Class
