''' <summary>
''' The Vehicles window as the program makes it, against the stand-in, driven as a
''' user drives it.
''' </summary>
<Collection("Database")>
Public Class VehiclesFormTests
    Implements IDisposable

    ''' <summary>
    ''' This field is not ReadOnly because the empty-database test disposes this form and builds a
    ''' new one.
    ''' </summary>
    Private form As New vehiclesForm()

    Public Sub New()
        StandIn.Seed()
        ' Showing the form puts it among the open forms and gives its controls handles, which
        ' focus, clicks and the grid's cell rectangles all need.
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disposing the form after each test keeps old windows out of Application.OpenForms, which
        ' MessageBoxAnswer and the start test both search.
        form.Dispose()
    End Sub

    ''' <summary>
    ''' Types into a field: it takes the focus, and is validated when the focus moves on. Keys go to
    ''' a combo box's own text box, and pick no item of its list.
    ''' </summary>
    Private Shared Sub Type(ByVal field As Control, ByVal text As String)
        ' The field takes the focus first, so moving the focus elsewhere later validates it.
        field.Focus()
        ' The text box is read from the combo's private textbox_ctrl field by reflection.
        If TypeOf field Is ComboBox Then field = CType(GetType(ComboBox).GetField("textbox_ctrl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(field), Control)
        field.Text = text
    End Sub

    Private Shared Sub Click(ByVal button As Button)
        ' Focusing the button takes the focus from the field being edited, so that field is
        ' validated before the click, as it would be for a user.
        button.Focus()
        button.PerformClick()
    End Sub

    ''' <summary>
    ''' Makes the cell current, opens its editor, sets the editor's text and commits the cell; on
    ''' the new row this begins a vehicle.
    ''' </summary>
    Private Sub TypeInGrid(ByVal row As Integer, ByVal column As Integer, ByVal text As String)
        Dim grid As DataGridView = form.VehicleDataGridView
        grid.Focus()
        grid.CurrentCell = grid.Rows(row).Cells(column)
        grid.BeginEdit(True)
        grid.EditingControl.Text = text
        grid.EndEdit()
    End Sub

    ''' <summary>
    ''' Clicks a cell of the grid: the pointer moves onto it, and the left button is down while the
    ''' grid takes the click.
    ''' </summary>
    Private Sub ClickInGrid(ByVal row As Integer, ByVal column As Integer)
        Dim grid As DataGridView = form.VehicleDataGridView
        ' The point sits 5 pixels inside the cell's top-left corner, in grid coordinates, so the
        ' click falls inside the cell.
        Dim cell As Drawing.Rectangle = grid.GetCellDisplayRectangle(column, row, False)
        Dim point As New Drawing.Point(cell.X + 5, cell.Y + 5)
        ' The static MouseState field of XplatUIX11 is set to Left before OnMouseDown and cleared
        ' before OnMouseUp, so the grid finds the button held only while it takes the press.
        Dim buttons As Reflection.FieldInfo = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUIX11").GetField("MouseState", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
        Dim events As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Cursor.Position = grid.PointToScreen(point)
        buttons.SetValue(Nothing, MouseButtons.Left)
        ' OnMouseDown and OnMouseUp are protected, so they are invoked by reflection, both with
        ' the same point.
        GetType(DataGridView).GetMethod("OnMouseDown", events).Invoke(grid, New Object() {New MouseEventArgs(MouseButtons.Left, 1, point.X, point.Y, 0)})
        buttons.SetValue(Nothing, MouseButtons.None)
        GetType(DataGridView).GetMethod("OnMouseUp", events).Invoke(grid, New Object() {New MouseEventArgs(MouseButtons.Left, 1, point.X, point.Y, 0)})
    End Sub

    Private Sub PressKey(ByVal control As Control, ByVal key As Keys)
        ' The method is looked up on Control, but Invoke still runs the control's own override,
        ' such as the grid's, because reflection calls virtual methods virtually.
        Dim method As Reflection.MethodInfo = GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        method.Invoke(control, New Object() {New KeyEventArgs(key)})
    End Sub

    Private Function GridIds() As String()
        ' The grid's blank new row is skipped; column 0 holds Inv_ID.
        Return (From row As DataGridViewRow In form.VehicleDataGridView.Rows Where Not row.IsNewRow Select CStr(row.Cells(0).Value)).ToArray()
    End Function

    Private Function Browsing() As Boolean
        ' The two states are told apart by locked or open text boxes, the Edit button, and the
        ' captions of the two shared buttons.
        Return form.SizeTextBox.ReadOnly AndAlso form.DailyRateTextBox.ReadOnly AndAlso form.editButton.Enabled AndAlso
            form.addSaveButton.Text = "&Add" AndAlso form.deleteCancelButton.Text = "&Delete"
    End Function

    Private Function Writable() As Boolean
        Return Not form.SizeTextBox.ReadOnly AndAlso Not form.MileageRateTextBox.ReadOnly AndAlso Not form.editButton.Enabled AndAlso
            form.addSaveButton.Text = "&Save" AndAlso form.deleteCancelButton.Text = "&Cancel"
    End Function

    <Fact>
    Public Sub Start_OpensTheVehiclesWindowOnTheFirstCarSize()
        Dim shown As String = Nothing
        Using timer As New Timer()
            ' The tick runs inside the message loop that Run starts; it stops the timer, reads the
            ' program's own window and closes it, which lets Run return.
            AddHandler timer.Tick, Sub()
                                       timer.Stop()
                                       ' The test's own form is open too, so it is excluded.
                                       Dim main As vehiclesForm = Application.OpenForms.OfType(Of vehiclesForm)().Single(Function(f) f IsNot form)
                                       shown = main.recordLabel.Text & " " & main.SizeCodeComboBox.Text & " " & main.SizeTextBox.Text
                                       main.Close()
                                   End Sub
            timer.Start()
            ' Run starts the program as it starts normally, with no arguments, and blocks until
            ' its window closes.
            Call New My.MyApplication().Run(New String() {})
        End Using
        ' The program opens on the first of the two seeded sizes, C.
        Assert.Equal("Record 1 of 2 C Compact", shown)
    End Sub

    <Fact>
    Public Sub BrowseCarSizes_PickingASizeCodeShowsThatSizeAndOnlyItsVehicles()
        ' Only V1 shows, because the grid lists the vehicles of the current size, C.
        Assert.Equal({"V1"}, GridIds())
        TypeInGrid(form.VehicleDataGridView.NewRowIndex, 0, "V8")
        ' The current cell stays on the just-begun V8 row, so the size changes while a new vehicle
        ' is still pending; afterwards the grid must show V2 alone.
        form.VehicleDataGridView.CurrentCell = form.VehicleDataGridView.Rows(1).Cells(0)     ' the second of two
        form.SizeCodeComboBox.SelectedIndex = 1
        Assert.Equal("Record 2 of 2", form.recordLabel.Text)
        Assert.Equal({"Full", "30", "0.15"}, {form.SizeTextBox.Text, form.DailyRateTextBox.Text, form.MileageRateTextBox.Text})
        Assert.Equal({"V2"}, GridIds())
    End Sub

    <Fact>
    Public Sub AddCarSize_SaveEndsTheNewRowIntoTheDataSet()
        Click(form.addSaveButton)
        Assert.True(Writable())
        Type(form.SizeCodeComboBox, "C")
        Type(form.SizeTextBox, "Mid")
        Type(form.DailyRateTextBox, "25")
        Type(form.MileageRateTextBox, "0.12")
        Using answer As New MessageBoxAnswer("OK")      ' a size code that is taken
            Click(form.addSaveButton)
            ' C is taken already, so the save fails on the unique rule for size codes; the message
            ' is answered and the form stays writable so the code can be changed.
            Assert.Contains("unique", answer.Texts.Single())
        End Using
        Assert.True(Writable())
        Type(form.SizeCodeComboBox, "M")
        ' With M the save goes through, and the new size becomes the third record.
        Click(form.addSaveButton)
        Assert.True(Browsing())
        Assert.Equal("Record 3 of 3", form.recordLabel.Text)
        Dim added As CarsDataSet.CarSizeRow = form.CarsDataSet.CarSize.FindBySizeCode("M")
        ' The row is Added, not Unchanged: Save ends the edit into the data set, and nothing
        ' reaches the database until a closing save.
        Assert.Equal(DataRowState.Added, added.RowState)
        Assert.Equal("Mid", added.Size)
        ' The text typed into the rate boxes comes back as the Double values 25 and 0.12.
        Assert.Equal(25.0, added.DailyRate)
        Assert.Equal(0.12, added.MileageRate)
    End Sub

    <Fact>
    Public Sub EditCarSize_SaveKeepsTheNewValues()
        Click(form.editButton)
        Assert.True(Writable())
        Type(form.SizeTextBox, "Subcompact")
        Type(form.DailyRateTextBox, "19")
        Click(form.addSaveButton)
        Assert.True(Browsing())
        ' C is current when the form opens, so it is the row that Edit changed.
        Dim edited As CarsDataSet.CarSizeRow = form.CarsDataSet.CarSize.FindBySizeCode("C")
        Assert.Equal("Subcompact", edited.Size)
        Assert.Equal(19.0, edited.DailyRate)
    End Sub

    <Fact>
    Public Sub Cancel_DropsTheNewRowOrRestoresTheOldValues()
        Click(form.addSaveButton)
        Type(form.SizeCodeComboBox, "X")
        Type(form.SizeTextBox, "Extra")
        ' Cancel on an add drops the pending row, which leaves 2 sizes, and the position rests on
        ' the last of them.
        Click(form.deleteCancelButton)
        Assert.True(Browsing())
        Assert.Equal(2, form.CarsDataSet.CarSize.Count)
        Assert.Equal("Record 2 of 2", form.recordLabel.Text)

        ' Escape in the Size Code box cancels an edit
        Click(form.editButton)
        Type(form.SizeTextBox, "Fuller")
        Type(form.DailyRateTextBox, "99")
        form.SizeCodeComboBox.Focus()
        ' Escape comes to the Size Code box while it has the focus; the unsaved Size and Daily
        ' Rate edits are rolled back both in the boxes and in the row.
        PressKey(form.SizeCodeComboBox, Keys.Escape)
        Assert.True(Browsing())
        Assert.Equal({"Full", "30"}, {form.SizeTextBox.Text, form.DailyRateTextBox.Text})
        Assert.Equal("Full", form.CarsDataSet.CarSize.FindBySizeCode("F").Size)
        Assert.Equal(30.0, form.CarsDataSet.CarSize.FindBySizeCode("F").DailyRate)
    End Sub

    <Fact>
    Public Sub DeleteCarSize_YesRemovesItAndItsVehicles()
        Using answer As New MessageBoxAnswer("Yes")
            ' Yes deletes the current size, C.
            Click(form.deleteCancelButton)
            Assert.Equal({"Deleting"}, answer.Captions)
            Assert.Equal({"Confirm deletion!"}, answer.Texts)
        End Using
        ' Deleted rows drop out of the count, so the form shows F as 1 of 1, and the grid shows
        ' F's vehicle, V2.
        Assert.Equal("Record 1 of 1", form.recordLabel.Text)
        Assert.Equal(DataRowState.Deleted, form.CarsDataSet.CarSize.Rows(0).RowState)
        ' C stays in the table, marked Deleted until a save, and V1 is marked Deleted with it, so
        ' the delete reached the child rows.
        Assert.Equal(DataRowState.Deleted, form.CarsDataSet.Vehicle.Rows(0).RowState)
        Assert.Equal({"V2"}, GridIds())
    End Sub

    <Fact>
    Public Sub DeleteCarSize_NoLeavesEverything()
        Using answer As New MessageBoxAnswer("No")
            Click(form.deleteCancelButton)
            Assert.Equal({"Confirm deletion!"}, answer.Texts)
        End Using
        Assert.Equal("Record 1 of 2", form.recordLabel.Text)
        ' After No there are no changes, so closing would not ask to save.
        Assert.False(form.CarsDataSet.HasChanges)
    End Sub

    <Fact>
    Public Sub VehiclesGrid_AddsChangesAndDeletesVehiclesOfTheCurrentSize()
        ' NewRowIndex is read once: after the first cell is typed, the new vehicle takes this
        ' index, so the later columns go to the same row.
        Dim newRow As Integer = form.VehicleDataGridView.NewRowIndex
        TypeInGrid(newRow, 0, "V9")
        TypeInGrid(newRow, 1, "Kia")
        TypeInGrid(newRow, 2, "Rio")
        TypeInGrid(0, 2, "Fiesta")
        Dim added As CarsDataSet.VehicleRow = form.CarsDataSet.Vehicle.FindByInv_ID("V9")
        ' CarSize is not typed; the new vehicle takes C, the current size.
        Assert.Equal({"Kia", "Rio", "C"}, {added.Manuf_Name, added.Model, added.CarSize})
        ' Leaving the new row ends the row edits, so Fiesta reaches V1's data row.
        form.VehicleDataGridView.CurrentCell = form.VehicleDataGridView.Rows(1).Cells(0)
        Assert.Equal("Fiesta", form.CarsDataSet.Vehicle.FindByInv_ID("V1").Model)
        Assert.Equal({"V1", "V9"}, GridIds())

        form.VehicleDataGridView.Rows(1).Selected = True
        ' V9 was Added, so deleting it removes it from the table at once, and FindByInv_ID returns
        ' Nothing instead of a Deleted row.
        PressKey(form.VehicleDataGridView, Keys.Delete)
        Assert.Null(form.CarsDataSet.Vehicle.FindByInv_ID("V9"))
        Assert.Equal({"V1"}, GridIds())
    End Sub

    <Fact>
    Public Sub VehiclesGrid_NewVehiclesFollowOneAnother()
        TypeInGrid(form.VehicleDataGridView.NewRowIndex, 0, "V8")
        ' The second call reads the next NewRowIndex, so V9 must start its own vehicle after V8
        ' rather than overwrite V8.
        TypeInGrid(form.VehicleDataGridView.NewRowIndex, 0, "V9")
        TypeInGrid(0, 1, "Ford")
        Assert.Equal({"V1", "V8", "V9"}, GridIds())
        ' The table holds all four vehicles, V2 of F included although it is hidden, and both new
        ' ones take C.
        Assert.Equal({"V1 C", "V2 F", "V8 C", "V9 C"}, (From vehicle As CarsDataSet.VehicleRow In form.CarsDataSet.Vehicle Select vehicle.Inv_ID & " " & vehicle.CarSize).ToArray())

        ' a click on the new row below a new vehicle, then Up from the one begun there
        TypeInGrid(form.VehicleDataGridView.NewRowIndex, 0, "V7")
        ClickInGrid(form.VehicleDataGridView.NewRowIndex, 0)
        ' After V7 is begun, clicking the new row below it and pressing Up must keep V7 as one
        ' vehicle: there are five rows in all, none lost or doubled.
        PressKey(form.VehicleDataGridView, Keys.Up)
        Assert.Equal({"V1", "V8", "V9", "V7"}, GridIds())
        Assert.Equal(5, form.CarsDataSet.Vehicle.Count)
    End Sub

    <Fact>
    Public Sub VehiclesGrid_TheFirstCarSizeOfAnEmptyDatabaseTakesVehicles()
        StandIn.Query("DELETE FROM dbo.Vehicle; DELETE FROM dbo.CarSize")
        form.Dispose()
        ' With both tables empty, a rebuilt form loads no sizes, so the first size added, S, must
        ' be the one that new vehicles attach to.
        form = New vehiclesForm()
        form.Show()
        Click(form.addSaveButton)
        Type(form.SizeCodeComboBox, "S")
        Click(form.addSaveButton)
        TypeInGrid(form.VehicleDataGridView.NewRowIndex, 0, "S1")
        TypeInGrid(0, 1, "Fiat")
        ' Moving to the new row commits S1 with Fiat.
        form.VehicleDataGridView.CurrentCell = form.VehicleDataGridView.Rows(form.VehicleDataGridView.NewRowIndex).Cells(0)
        Dim added As CarsDataSet.VehicleRow = form.CarsDataSet.Vehicle.FindByInv_ID("S1")
        Assert.Equal({"Fiat", "S"}, {added.Manuf_Name, added.CarSize})
    End Sub

    <Fact>
    Public Sub SaveOnClosing_YesWritesEveryChangeAndClearsTheChangeLog()
        Click(form.editButton)
        Type(form.DailyRateTextBox, "21")
        Click(form.addSaveButton)
        ' One change is in each table: C's rate was saved into the data set, and V1's model is
        ' changed in the grid.
        TypeInGrid(0, 2, "Fiesta")
        Using answer As New MessageBoxAnswer("Yes")
            form.Close()
            Assert.Equal({"Save on Closing"}, answer.Captions)
            Assert.Equal({"Do you wish to save your changes?"}, answer.Texts)
        End Using
        ' No changes remain after Yes, so the rows written were also accepted.
        Assert.False(form.CarsDataSet.HasChanges)
        Assert.Equal({"21"}, StandIn.Rows("SELECT DailyRate FROM dbo.CarSize WHERE SizeCode = 'C'"))
        Assert.Equal({"Fiesta"}, StandIn.Rows("SELECT Model FROM dbo.Vehicle WHERE Inv_ID = 'V1'"))
    End Sub

    <Fact>
    Public Sub SaveOnClosing_AnAddOrEditNotYetSavedIsAChange()
        ' The add is left open and Save is not clicked, yet closing counts it as a change, and Yes
        ' writes M to the database.
        Click(form.addSaveButton)
        Type(form.SizeCodeComboBox, "M")
        Type(form.SizeTextBox, "Mid")
        Using answer As New MessageBoxAnswer("Yes")
            form.Close()
            Assert.Equal({"Save on Closing"}, answer.Captions)
        End Using
        Assert.True(form.IsDisposed)
        Assert.Equal({"Mid M"}, StandIn.Rows("SELECT Size, SizeCode FROM dbo.CarSize WHERE SizeCode = 'M'"))
    End Sub

    <Fact>
    Public Sub SaveOnClosing_DeletedSizesVehiclesGoFirstAndNewSizesBeforeTheirVehicles()
        Using answer As New MessageBoxAnswer("Yes")
            form.SizeCodeComboBox.SelectedIndex = 1
            ' Deleting F also deletes V2, and M with its vehicle V9 is added next; the rows read
            ' back show that both deletions went before M and M went before V9.
            Click(form.deleteCancelButton)
        End Using
        Click(form.addSaveButton)
        Type(form.SizeCodeComboBox, "M")
        Type(form.SizeTextBox, "Mid")
        Click(form.addSaveButton)
        Dim newRow As Integer = form.VehicleDataGridView.NewRowIndex
        TypeInGrid(newRow, 0, "V9")
        TypeInGrid(newRow, 1, "Kia")
        ' Moving to the new row commits V9 before the window closes.
        form.VehicleDataGridView.CurrentCell = form.VehicleDataGridView.Rows(form.VehicleDataGridView.NewRowIndex).Cells(0)
        Using answer As New MessageBoxAnswer("Yes")
            form.Close()
            Assert.Equal({"Save on Closing"}, answer.Captions)
        End Using
        Assert.Equal({"C", "M"}, StandIn.Rows("SELECT SizeCode FROM dbo.CarSize ORDER BY SizeCode"))
        Assert.Equal({"V1 C", "V9 M"}, StandIn.Rows("SELECT Inv_ID, CarSize FROM dbo.Vehicle ORDER BY Inv_ID"))
    End Sub

    <Fact>
    Public Sub SaveOnClosing_CancelKeepsTheWindowAndNoDropsTheChanges()
        Click(form.editButton)
        Type(form.DailyRateTextBox, "21")
        Click(form.addSaveButton)
        Using answer As New MessageBoxAnswer("Cancel")
            form.Close()
            Assert.Equal({"Save on Closing"}, answer.Captions)
        End Using
        ' Cancel keeps the window and its changes; the No that follows closes it and drops them,
        ' so the database keeps 20.5.
        Assert.True(form.Visible)
        Assert.True(form.CarsDataSet.HasChanges)

        Using answer As New MessageBoxAnswer("No")
            form.Close()
            Assert.Equal({"Save on Closing"}, answer.Captions)
        End Using
        Assert.True(form.IsDisposed)
        Assert.Equal({"20.5"}, StandIn.Rows("SELECT DailyRate FROM dbo.CarSize WHERE SizeCode = 'C'"))
    End Sub

    <Fact>
    Public Sub SaveOnClosing_BrowsingIsNoChangeAndAsksNothing()
        form.SizeTextBox.Focus()
        ' Moving the focus and picking another size makes no change, so closing asks nothing.
        form.SizeCodeComboBox.Focus()
        form.SizeCodeComboBox.SelectedIndex = 1
        form.DailyRateTextBox.Focus()
        form.SizeCodeComboBox.Focus()
        Using answer As New MessageBoxAnswer("Yes")
            form.Close()
            Assert.Empty(answer.Captions)
        End Using
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub SaveOnClosing_DatabaseErrorIsShownAndTheRowsStayChanged()
        ' Changing the model in the database after the form loaded makes V1's update match no row.
        StandIn.Query("UPDATE dbo.Vehicle SET Model = 'Escort' WHERE Inv_ID = 'V1'")
        Click(form.editButton)
        Type(form.DailyRateTextBox, "21")
        Click(form.addSaveButton)
        TypeInGrid(0, 2, "Fiesta")
        Using answer As New MessageBoxAnswer("Yes", "OK")
            form.Close()
            ' The error box comes second, after Yes.
            Assert.Equal({"Save on Closing", "Database Update Error"}, answer.Captions)
            Assert.Contains("Concurrency violation", answer.Texts(1))
        End Using
        ' The window stays open and V1 stays Modified, so no edit is lost, and the database keeps
        ' Escort.
        Assert.True(form.Visible)
        Assert.Equal(DataRowState.Modified, form.CarsDataSet.Vehicle.FindByInv_ID("V1").RowState)
        Assert.Equal({"Escort"}, StandIn.Rows("SELECT Model FROM dbo.Vehicle WHERE Inv_ID = 'V1'"))
    End Sub

    <Fact>
    Public Sub SaveOnClosing_AfterAnErrorTheNextTrySendsOnlyWhatIsNotSaved()
        ' V3 is in the database but not in the data set, so adding V3 fails on its key.
        StandIn.Query("INSERT INTO dbo.Vehicle VALUES ('V3', 'Kia', 'Rio', 'C')")      ' by another user
        Using answer As New MessageBoxAnswer("Yes")
            form.SizeCodeComboBox.SelectedIndex = 1
            ' Deleting F and its vehicle V2 puts deletions ahead of the failing insert.
            Click(form.deleteCancelButton)
        End Using
        TypeInGrid(form.VehicleDataGridView.NewRowIndex, 0, "V3")
        form.VehicleDataGridView.CurrentCell = form.VehicleDataGridView.Rows(form.VehicleDataGridView.NewRowIndex).Cells(0)
        Using answer As New MessageBoxAnswer("Yes", "OK")
            form.Close()
            Assert.Equal({"Save on Closing", "Database Update Error"}, answer.Captions)
        End Using
        ' Renaming the pending vehicle to V4 lets the next save pass; the deletions already
        ' written were accepted, so they are not sent again, and no error box comes up.
        TypeInGrid(1, 0, "V4")
        Using answer As New MessageBoxAnswer("Yes", "OK")
            form.Close()
            Assert.Equal({"Save on Closing"}, answer.Captions)
        End Using
        Assert.Equal({"C"}, StandIn.Rows("SELECT SizeCode FROM dbo.CarSize"))
        Assert.Equal({"V1", "V3", "V4"}, StandIn.Rows("SELECT Inv_ID FROM dbo.Vehicle ORDER BY Inv_ID"))
    End Sub
End Class
