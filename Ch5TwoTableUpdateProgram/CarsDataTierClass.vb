Public Class CarsDataTierClass
    ' table adapters
    Private aCarSizeTableAdapter As CarsDataSetTableAdapters.CarSizeTableAdapter
    Private aVehicleTableAdapter As CarsDataSetTableAdapters.VehicleTableAdapter

    ' relation
    Private aCarSizetoVehicleRelation As System.Data.DataRelation

    ' dataset
    Private aCarsDataSet As CarsDataSet

    Public Sub New()
        Try
            With Me
                ' create table adapters and dataset
                .aCarSizeTableAdapter = New CarsDataSetTableAdapters.CarSizeTableAdapter()
                .aVehicleTableAdapter = New CarsDataSetTableAdapters.VehicleTableAdapter()
                .aCarsDataSet = New CarsDataSet()

                ' set up dataset relation
                .aCarSizetoVehicleRelation = .aCarsDataSet.Relations("Vehicle_FK00")

                ' fill dataset
                .aCarSizeTableAdapter.Fill(.aCarsDataSet.CarSize)
                .aVehicleTableAdapter.Fill(.aCarsDataSet.Vehicle)
            End With
        Catch ex As System.Exception
            ' show any errors
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Public Function GetDataSet() As CarsDataSet
        ' This returns the same dataset instance, so user interface edits go straight into it.
        Return Me.aCarsDataSet
    End Function

    ''' <summary>
    ''' Errors are shown, not rethrown. Steps saved before a failure stay saved.
    ''' </summary>
    Public Sub UpdateDataSet(ByVal aDataSet As CarsDataSet)
        Try
            ' update database
            Dim aDeletedDT, aInsertUpdateDT As System.Data.DataTable

            ' get changes for deleted vehicle records + update DB
            If aDataSet.Vehicle.GetChanges(System.Data.DataRowState.Deleted) IsNot Nothing Then
                ' GetChanges returns Nothing when no row has the requested state, so it is checked
                ' before use.
                aDeletedDT = aDataSet.Vehicle.GetChanges(System.Data.DataRowState.Deleted)
                ' Deleted vehicles go first so that car sizes they referenced can be removed in
                ' the next step without leaving vehicles pointing at them.
                Me.aVehicleTableAdapter.Update(aDeletedDT)
                ' Update accepts the copy's rows only: the data set's own deleted vehicles are
                ' accepted too, so that the next save does not delete them again.
                Array.ForEach(aDataSet.Vehicle.Select("", "", System.Data.DataViewRowState.Deleted), Sub(row) row.AcceptChanges())
            End If

            ' update car size table
            If aDataSet.CarSize.GetChanges() IsNot Nothing Then
                Me.aCarSizeTableAdapter.Update(aDataSet.CarSize)
            End If

            ' get changes for added and modified vehicle records + update DB
            If aDataSet.Vehicle.GetChanges(System.Data.DataRowState.Added Or System.Data.DataRowState.Modified) IsNot Nothing Then
                aInsertUpdateDT = aDataSet.Vehicle.GetChanges(System.Data.DataRowState.Added Or System.Data.DataRowState.Modified)
                ' New and changed vehicles go last so that any car size they refer to is already
                ' saved; then the data set's own vehicles are accepted, as the copy's were.
                Me.aVehicleTableAdapter.Update(aInsertUpdateDT)
                aDataSet.Vehicle.AcceptChanges()
            End If
        Catch ex As System.Exception
            ' any errors
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
End Class
