Public Class vehiclesForm
    Dim addBoolean As Boolean = False                   'global boolean to flag add state
    Dim editBoolean As Boolean = False                  'global boolean to flag edit state
    Dim closingBoolean As Boolean = False               'global boolean to flag the cancel state of the FormClosing event
    Dim previousSelectedInteger As Integer              'global int to store the size that is selected before adding/editing

    'the form is like the two table duplicate save from chapter 4
    'however, the layout is different, as there is no need to show the mfgName
    'because the strGetBrand is no longer used

    'buttons have a three state option:
    'In add state, the button caption is 'save' and its three functions are to: validate data, save the data
    'to the current data source if the data is valid, or cancel the add operation if
    'If no add, edit is active, the button caption is 'add' with three states again, and
    'when in edit state, the button caption is 'save' with three states.
    'The button also discards changes (cancels) from the data source if necessary.
    Private Sub CarSizeBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Validate()
        Me.CarSizeBindingSource.EndEdit()
        Me.CarSizeTableAdapter.Update(Me.CarsDataSet.CarSize)
        CarSizeBindingSource_PositionChanged(sender, e)
    End Sub

    Private Sub vehiclesForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'this event code uses the hasChanges method for the whole dataSet
        'and makes a call to a method saveAllChanges() to save all changes to both tables
        Dim result As DialogResult

        ' An add or edit that is not saved yet is ended as a click on Save ends it, the focus moving
        ' to the button first, so that it counts as a change; one that Save refuses keeps the
        ' window open.
        If addBoolean Or editBoolean Then
            Me.addSaveButton.Focus()
            addSaveButton_Click(sender, e)
            If addBoolean Or editBoolean Then       'Save refused it
                e.Cancel = True
                Exit Sub
            End If
        End If

        ' Mono's bindings write unchanged values back when a field loses the focus: a car size whose
        ' values are all as they were is no change; nor is a new vehicle that Mono's grid started
        ' without an Inv_ID.
        For Each size As DataRow In Me.CarsDataSet.CarSize.Select("", "", DataViewRowState.ModifiedCurrent)
            If Enumerable.Range(0, size.ItemArray.Length).All(Function(i) size(i).Equals(size(i, DataRowVersion.Original))) Then size.AcceptChanges()
        Next
        dropNewVehicle()

        'check for changes to the DataSet
        If Me.CarsDataSet.HasChanges Then
            'prompt to save data
            result = MessageBox.Show("Do you wish to save your changes?", "Save on Closing", _
                                    MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, _
                                    MessageBoxDefaultButton.Button1)
            ' No closes the form and drops the changes; Cancel keeps it open.
            If result = DialogResult.Yes Then
                saveAllChanges()     'Save changes and allow form to close, unless they could not be saved
                If Me.closingBoolean Then e.Cancel = True
            ElseIf result = DialogResult.Cancel Then
                e.Cancel = True      'Do not allow form to close
            End If
        End If
    End Sub

    Private Sub vehiclesForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The vehicle grid is bound through the Vehicle_FK00 relation of the car size binding, so
        ' it lists only the current size's vehicles.
        ' The grid is bound again after the fill: Mono's grid finds its columns' fields only when
        ' it is bound, and would start a new row while the vehicles come in.
        Me.VehicleDataGridView.DataSource = Nothing
        Me.CarSizeTableAdapter.Fill(Me.CarsDataSet.CarSize)
        Me.VehicleTableAdapter.Fill(Me.CarsDataSet.Vehicle)
        Me.VehicleDataGridView.DataSource = Me.VehicleBindingSource
        AddHandler Me.DailyRateTextBox.DataBindings.Item("Text").Parse, AddressOf rateBinding_Parse
        AddHandler Me.MileageRateTextBox.DataBindings.Item("Text").Parse, AddressOf rateBinding_Parse
    End Sub

    ' Mono parses an empty rate as a number and fails: the empty rate field could not be left, nor
    ' the window closed while a car size without a rate is shown. An empty rate is written as no rate.
    Private Sub rateBinding_Parse(ByVal sender As Object, ByVal e As ConvertEventArgs)
        If CStr(e.Value) = "" Then e.Value = DBNull.Value
    End Sub
    ''' <summary>
    ''' The combo box is left out here; its input is set in readyComboBoxBinding.
    ''' </summary>
    Private Sub onReadOnly()
        'make all data-aware controls read only
        SizeTextBox.ReadOnly = True
        DailyRateTextBox.ReadOnly = True
        MileageRateTextBox.ReadOnly = True
    End Sub

    Private Sub offReadOnly()
        'allow entry into all data-aware controls
        SizeTextBox.ReadOnly = False
        DailyRateTextBox.ReadOnly = False
        MileageRateTextBox.ReadOnly = False
    End Sub


    Private Sub readyComboBoxBinding()
        'if form is in add or edit states - allow combobox dropdown and make databind on validation
        If addBoolean Or editBoolean Then
            ' The combo box is also the list for CarSizeBindingSource. In browse mode Never means
            ' picking another code moves to that record instead of overwriting the current row's
            ' SizeCode; in add or edit mode the typed code is written to the row when the control
            ' validates.
            SizeCodeComboBox.DataBindings.Item("Text").DataSourceUpdateMode = DataSourceUpdateMode.OnValidation
            SizeCodeComboBox.DropDownStyle = ComboBoxStyle.Simple
        Else
            'to show auto insertion, set the ComboBox.Text property to never update
            'the data source (databind must be to the text property not the selectedValue property)
            SizeCodeComboBox.DataBindings.Item("Text").DataSourceUpdateMode = DataSourceUpdateMode.Never
            SizeCodeComboBox.DropDownStyle = ComboBoxStyle.DropDown
        End If
    End Sub

    Private Sub SizeCodeComboBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SizeCodeComboBox.KeyDown
        'reset combo box to selected item on pressing ESC in add or edit states
        If (addBoolean Or editBoolean) And e.KeyData = Keys.Escape Then
            ' In add or edit state the button caption is "&Cancel", so this takes the cancel
            ' branch and never deletes.
            deleteCancelButton_Click(sender, e)
        End If
    End Sub

    Private Sub deleteCancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteCancelButton.Click
        Dim result As DialogResult

        ' The mode is read from the caption, so captions must match exactly, ampersand included.
        If Me.deleteCancelButton.Text = "&Delete" Then
            result = MessageBox.Show("Confirm deletion!", "Deleting", _
             MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
             MessageBoxDefaultButton.Button2)
            ' RemoveCurrent only marks the row deleted in the dataset; the database changes when
            ' changes are saved on closing. The label is refreshed by hand because the record
            ' count has changed. With no car size left there is no current one to remove.
            If result = Windows.Forms.DialogResult.Yes And Me.CarSizeBindingSource.Count > 0 Then
                'remove the current car size record
                Me.CarSizeBindingSource.RemoveCurrent()

                'update positionChanged event
                CarSizeBindingSource_PositionChanged(sender, e)
            End If
        Else
            'cancel pressed, just cancel edits, ts for add, cancel for edit and return to on-read states
            Me.CarSizeBindingSource.CancelEdit()
            ' The CancelEdit above drops the pending new row in add state, or restores the old
            ' field values in edit state.
            Me.addBoolean = False
            Me.editBoolean = False
            readyComboBoxBinding()
            onReadOnly()
            Me.addSaveButton.Text = "&Add"
            Me.editButton.Enabled = True
            Me.deleteCancelButton.Text = "&Delete"
            CarSizeBindingSource_PositionChanged(sender, e)     'Mono tells no position change when a new record is dropped
        End If

    End Sub

    Private Sub editButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editButton.Click

        'switch the write status of the combobox and text boxes
        Me.editBoolean = True
        CType(Me.CarSizeBindingSource.Current, DataRowView).BeginEdit()    'so that Cancel can restore the old values under Mono
        readyComboBoxBinding()
        offReadOnly()

        'make is salient to the user the test bindings can now accept input
        'change caption of AddSave button to 'save' and disable other buttons
        Me.addSaveButton.Text = "&Save"
        Me.deleteCancelButton.Text = "&Cancel"
        Me.editButton.Enabled = False

    End Sub

    Private Sub addSaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addSaveButton.Click
        If Me.addSaveButton.Text = "&Add" Then
            'switch the write status of the combobox and text boxes
            Me.addBoolean = True
            readyComboBoxBinding()
            offReadOnly()

            'make is salient to the user the test bindings can now accept input
            'change caption of AddSave button to 'save' and disable other buttons
            SizeCodeComboBox.Focus()                'set focus to combo box

            ' The new row stays pending until EndEdit on save or CancelEdit on cancel.
            Me.CarSizeBindingSource.AddNew()        'add new record to CarSize table
            Me.CarSizeBindingSource.MoveLast()      'Mono's AddNew does not move to the new record
            Me.editButton.Enabled = False
            Me.deleteCancelButton.Text = "&Cancel"
            Me.addSaveButton.Text = "&Save"
        Else
            'end the edits in the CarSize table
            Try
                Me.CarSizeBindingSource.EndEdit()   'add new record to data table and save to memory
            Catch ex As Exception
                ' A size code that is missing or already taken is refused; the add or edit state
                ' stays, so that the entries can be corrected or cancelled.
                MessageBox.Show(ex.Message, "Saving", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

            'switch the write status of the combobox and text boxes
            Me.addBoolean = False
            ' EndEdit writes to the dataset only; the database is updated on closing.
            Me.editBoolean = False
            readyComboBoxBinding()
            onReadOnly()

            'make is salient to the user the test bindings can now not accept input
            'change caption of AddSave button to 'add' and disable other buttons
            Me.addSaveButton.Text = "&Add"
            Me.deleteCancelButton.Text = "&Delete"
            Me.editButton.Enabled = True

        End If

    End Sub

    Private Sub sizeGroupBox_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sizeGroupBox.Enter
    End Sub

    Private Sub CarSizeBindingSource_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CarSizeBindingSource.PositionChanged
        With Me.CarSizeBindingSource
            ' Position is zero based, so position 0 of 5 rows shows "Record 1 of 5".
            Me.recordLabel.Text = "Record " & (.Position + 1).ToString & " of " & .Count.ToString
            ' Mono tells the vehicle list no current change when the first car size comes in after
            ' Load: the vehicles are asked for again, and the grid is bound to them again.
            If .Count > 0 And Not TypeOf Me.VehicleBindingSource.List Is DataView And Me.VehicleDataGridView.DataSource IsNot Nothing Then
                .CurrencyManager.Refresh()
                Me.VehicleDataGridView.DataSource = Nothing
                Me.VehicleDataGridView.DataSource = Me.VehicleBindingSource
            End If
        End With
    End Sub

    ' Mono's grid fails when the vehicle list changes under its new row or its current vehicle, so
    ' the new row is taken away while another car size becomes current or a vehicle is added, and
    ' given back once the vehicle list has changed; and the first vehicle is made current before
    ' another car size's vehicles are listed.
    Private Sub CarSizeBindingSource_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CarSizeBindingSource.CurrentChanged
        dropNewVehicle()
        Me.VehicleDataGridView.AllowUserToAddRows = False
        Me.VehicleBindingSource.MoveFirst()
    End Sub

    Private Sub VehicleBindingSource_AddingNew(ByVal sender As Object, ByVal e As System.ComponentModel.AddingNewEventArgs) Handles VehicleBindingSource.AddingNew
        Me.VehicleDataGridView.AllowUserToAddRows = False
    End Sub

    Private Sub VehicleBindingSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles VehicleBindingSource.ListChanged
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded And Me.VehicleDataGridView.AllowUserToAddRows Then
            Me.VehicleDataGridView.Rows.RemoveAt(Me.VehicleDataGridView.NewRowIndex - 1)   'Mono's grid lists an ended new vehicle twice
        End If
        Me.VehicleDataGridView.AllowUserToAddRows = True
    End Sub

    ' Mono's grid neither ends nor drops a new vehicle itself. When the grid leaves a new vehicle
    ' that has its Inv_ID, it is ended, unless a click keeps to it: a click on the new row below
    ' would cancel it. An empty one is dropped when a click goes above it, and one without an
    ' Inv_ID when the grid moves on to its new row. The last vehicle is made current before the
    ' grid moves on, so that moving to the new row moves to no other vehicle on the way.
    Private Sub VehicleDataGridView_RowLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles VehicleDataGridView.RowLeave
        Dim grid As DataGridView = Me.VehicleDataGridView
        Dim mouse As System.Drawing.Point = grid.PointToClient(Control.MousePosition)
        Dim clickAbove As Boolean = Control.MouseButtons <> MouseButtons.None AndAlso grid.HitTest(mouse.X, mouse.Y).RowIndex < e.RowIndex
        If e.RowIndex < Me.VehicleBindingSource.Count And e.RowIndex <> grid.NewRowIndex AndAlso CType(Me.VehicleBindingSource(e.RowIndex), DataRowView).IsNew Then
            Dim vehicle As DataRowView = CType(Me.VehicleBindingSource(e.RowIndex), DataRowView)
            If Not IsDBNull(vehicle("Inv_ID")) And (Control.MouseButtons = MouseButtons.None OrElse grid.HitTest(mouse.X, mouse.Y).RowIndex <> e.RowIndex) Then
                Me.VehicleBindingSource.EndEdit()
            ElseIf clickAbove And isEmpty(vehicle) Then
                grid.AllowUserToAddRows = False
                Me.VehicleBindingSource.CancelEdit()
            End If
        End If
        If grid.ContainsFocus Then Me.VehicleBindingSource.MoveLast()
    End Sub

    Private Sub VehicleDataGridView_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles VehicleDataGridView.RowEnter
        If e.RowIndex = Me.VehicleDataGridView.NewRowIndex And e.RowIndex > 0 And e.RowIndex <= Me.VehicleBindingSource.Count Then
            Dim vehicle As DataRowView = CType(Me.VehicleBindingSource(e.RowIndex - 1), DataRowView)
            If vehicle.IsNew AndAlso IsDBNull(vehicle("Inv_ID")) Then vehicle.CancelEdit()
        End If
    End Sub

    ' Drops the new vehicle that Mono's grid starts as soon as its new row is entered, when no
    ' Inv_ID has been typed into it.
    Private Sub dropNewVehicle()
        Dim vehicle As DataRowView = TryCast(Me.VehicleBindingSource.Current, DataRowView)
        If vehicle IsNot Nothing AndAlso vehicle.IsNew AndAlso IsDBNull(vehicle("Inv_ID")) Then
            Me.VehicleDataGridView.AllowUserToAddRows = False
            vehicle.CancelEdit()
        End If
    End Sub

    Private Function isEmpty(ByVal vehicle As DataRowView) As Boolean
        Return IsDBNull(vehicle("Inv_ID")) And IsDBNull(vehicle("Manuf_Name")) And IsDBNull(vehicle("Model"))
    End Function

    ' Mono's grid moves onto its new row when the last vehicle is deleted: the new row is taken away
    ' while the Delete key deletes the selected vehicles. Up would end the new vehicle that Mono's
    ' grid started on its new row, and fail when it has no Inv_ID: it is dropped first.
    Private Sub VehicleDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles VehicleDataGridView.KeyDown
        If e.KeyData = Keys.Delete And Me.VehicleDataGridView.SelectedRows.Count > 0 Then Me.VehicleDataGridView.AllowUserToAddRows = False
        If e.KeyData = Keys.Up Then dropNewVehicle()
    End Sub

    Private Sub saveAllChanges()
        'this code is not an exact replacement of the example, which puts a good UI where the
        'save button is disabled if there are no changes in the dataset
        'this program is a simple school program and doesn't really need a good means
        'of indicating to the user that changes perhaps shouldn't be saved because none exist yet
        Dim deleteTable As DataTable
        Dim changesTable As DataTable

        If Me.CarsDataSet.HasChanges Then
            Try
                ' Validate pushes the value of the focused control into its binding before the
                ' edits are ended.
                Me.Validate()

                'save changes to both parent (CarSize) and child table (Vehicle)
                VehicleBindingSource.EndEdit()      'child table
                ' The child edit is ended before the parent edit, so a pending grid edit is in the
                ' dataset before anything is sent.
                Me.CarSizeBindingSource.EndEdit()   'parent table

                'because orderly deletion is an issue here
                'first update the child table to delete records, then
                'update the parent table (car size table)
                'and finally update the child table to add records

                'delete code to update databases
                If Not (Me.CarsDataSet.Vehicle.GetChanges(DataRowState.Deleted) Is Nothing) Then
                    deleteTable = Me.CarsDataSet.Vehicle.GetChanges(DataRowState.Deleted)
                    Me.VehicleTableAdapter.Update(deleteTable)
                    ' Update accepts the copy's rows only: the data set's own deleted vehicles are
                    ' accepted too, so that a save tried again after an error does not delete them again.
                    Array.ForEach(Me.CarsDataSet.Vehicle.Select("", "", DataViewRowState.Deleted), Sub(row) row.AcceptChanges())
                End If

                'update code for the parent CarSize table
                If Not (Me.CarsDataSet.CarSize.GetChanges Is Nothing) Then
                    ' The whole CarSize table is sent here, so its inserts, edits and deletes all
                    ' happen after the vehicle deletes and before the vehicle inserts.
                    Me.CarSizeTableAdapter.Update(Me.CarsDataSet.CarSize)
                End If

                ' New and changed vehicles go last, so that any car size they point to already
                ' exists in the database; the two row states are combined into one flag value.
                If Not (Me.CarsDataSet.Vehicle.GetChanges(DataRowState.Modified Or DataRowState.Added)) Is Nothing Then
                    changesTable = Me.CarsDataSet.Vehicle.GetChanges(DataRowState.Modified Or DataRowState.Added)
                    Me.VehicleTableAdapter.Update(changesTable)
                End If

                'all updates saved - so clear dataSet change log.
                Me.CarsDataSet.AcceptChanges()
                Me.closingBoolean = False
            Catch ex As Exception
                ' On failure AcceptChanges is skipped, so the rows stay marked as changed, and the
                ' window stays open with them.
                MessageBox.Show(ex.Message, "Database Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.closingBoolean = True
            End Try
        End If
    End Sub

    Private Sub vehiclesGroupBox_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vehiclesGroupBox.Enter
    End Sub
End Class
