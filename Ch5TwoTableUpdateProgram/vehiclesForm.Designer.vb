<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class vehiclesForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DailyRateLabel As System.Windows.Forms.Label
        Dim MileageRateLabel As System.Windows.Forms.Label
        Dim SizeCodeLabel As System.Windows.Forms.Label
        Dim SizeLabel As System.Windows.Forms.Label
        Me.CarsDataSet = New CarsDataSet()
        Me.CarSizeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CarSizeTableAdapter = New CarsDataSetTableAdapters.CarSizeTableAdapter()
        Me.VehicleBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.VehicleTableAdapter = New CarsDataSetTableAdapters.VehicleTableAdapter()
        Me.VehicleDataGridView = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MileageRateTextBox = New System.Windows.Forms.TextBox
        Me.DailyRateTextBox = New System.Windows.Forms.TextBox
        Me.SizeTextBox = New System.Windows.Forms.TextBox
        Me.addSaveButton = New System.Windows.Forms.Button
        Me.editButton = New System.Windows.Forms.Button
        Me.deleteCancelButton = New System.Windows.Forms.Button
        Me.SizeCodeComboBox = New System.Windows.Forms.ComboBox
        Me.sizeGroupBox = New System.Windows.Forms.GroupBox
        Me.recordLabel = New System.Windows.Forms.Label
        Me.vehiclesGroupBox = New System.Windows.Forms.GroupBox
        MileageRateLabel = New System.Windows.Forms.Label
        DailyRateLabel = New System.Windows.Forms.Label
        SizeCodeLabel = New System.Windows.Forms.Label
        SizeLabel = New System.Windows.Forms.Label
        CType(Me.CarsDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CarSizeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VehicleBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VehicleDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sizeGroupBox.SuspendLayout()
        Me.vehiclesGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'MileageRateLabel
        '
        MileageRateLabel.AutoSize = True
        MileageRateLabel.Location = New System.Drawing.Point(194, 52)
        MileageRateLabel.Name = "MileageRateLabel"
        MileageRateLabel.Size = New System.Drawing.Size(73, 13)
        MileageRateLabel.TabIndex = 7
        MileageRateLabel.Text = "Mileage Rate:"
        '
        'DailyRateLabel
        '
        DailyRateLabel.AutoSize = True
        DailyRateLabel.Location = New System.Drawing.Point(194, 26)
        DailyRateLabel.Name = "DailyRateLabel"
        DailyRateLabel.Size = New System.Drawing.Size(59, 13)
        DailyRateLabel.TabIndex = 5
        DailyRateLabel.Text = "Daily Rate:"
        '
        'SizeCodeLabel
        '
        SizeCodeLabel.AutoSize = True
        SizeCodeLabel.Location = New System.Drawing.Point(6, 52)
        SizeCodeLabel.Name = "SizeCodeLabel"
        SizeCodeLabel.Size = New System.Drawing.Size(58, 13)
        SizeCodeLabel.TabIndex = 3
        SizeCodeLabel.Text = "Size Code:"
        '
        'SizeLabel
        '
        SizeLabel.AutoSize = True
        SizeLabel.Location = New System.Drawing.Point(6, 26)
        SizeLabel.Name = "SizeLabel"
        SizeLabel.Size = New System.Drawing.Size(30, 13)
        SizeLabel.TabIndex = 1
        SizeLabel.Text = "Size:"
        '
        'CarsDataSet
        '
        Me.CarsDataSet.DataSetName = "CarsDataSet"
        Me.CarsDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'CarSizeBindingSource
        '
        Me.CarSizeBindingSource.DataMember = "CarSize"
        Me.CarSizeBindingSource.DataSource = Me.CarsDataSet
        '
        'CarSizeTableAdapter
        '
        Me.CarSizeTableAdapter.ClearBeforeFill = True
        '
        'VehicleBindingSource
        '
        Me.VehicleBindingSource.DataSource = Me.CarSizeBindingSource
        Me.VehicleBindingSource.DataMember = "Vehicle_FK00"
        '
        'VehicleTableAdapter
        '
        Me.VehicleTableAdapter.ClearBeforeFill = True
        '
        'VehicleDataGridView
        '
        Me.VehicleDataGridView.AutoGenerateColumns = False
        Me.VehicleDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4})
        Me.VehicleDataGridView.DataSource = Me.VehicleBindingSource
        Me.VehicleDataGridView.Location = New System.Drawing.Point(6, 47)
        Me.VehicleDataGridView.Name = "VehicleDataGridView"
        Me.VehicleDataGridView.Size = New System.Drawing.Size(449, 138)
        Me.VehicleDataGridView.TabIndex = 9
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Inv_ID"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Inv_ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Manuf_Name"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Manuf_Name"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Model"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Model"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "CarSize"
        Me.DataGridViewTextBoxColumn4.HeaderText = "CarSize"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'MileageRateTextBox
        '
        Me.MileageRateTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CarSizeBindingSource, "MileageRate", True))
        Me.MileageRateTextBox.Location = New System.Drawing.Point(273, 49)
        Me.MileageRateTextBox.Name = "MileageRateTextBox"
        Me.MileageRateTextBox.Size = New System.Drawing.Size(100, 20)
        Me.MileageRateTextBox.TabIndex = 8
        '
        'DailyRateTextBox
        '
        Me.DailyRateTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CarSizeBindingSource, "DailyRate", True))
        Me.DailyRateTextBox.Location = New System.Drawing.Point(273, 23)
        Me.DailyRateTextBox.Name = "DailyRateTextBox"
        Me.DailyRateTextBox.Size = New System.Drawing.Size(100, 20)
        Me.DailyRateTextBox.TabIndex = 6
        '
        'SizeTextBox
        '
        Me.SizeTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CarSizeBindingSource, "Size", True))
        Me.SizeTextBox.Location = New System.Drawing.Point(85, 23)
        Me.SizeTextBox.Name = "SizeTextBox"
        Me.SizeTextBox.Size = New System.Drawing.Size(100, 20)
        Me.SizeTextBox.TabIndex = 2
        '
        'addSaveButton
        '
        Me.addSaveButton.Location = New System.Drawing.Point(9, 75)
        Me.addSaveButton.Name = "addSaveButton"
        Me.addSaveButton.Size = New System.Drawing.Size(75, 23)
        Me.addSaveButton.TabIndex = 10
        Me.addSaveButton.Text = "&Add"
        Me.addSaveButton.UseVisualStyleBackColor = True
        '
        'editButton
        '
        Me.editButton.Location = New System.Drawing.Point(90, 75)
        Me.editButton.Name = "editButton"
        Me.editButton.Size = New System.Drawing.Size(75, 23)
        Me.editButton.TabIndex = 11
        Me.editButton.Text = "&Edit"
        Me.editButton.UseVisualStyleBackColor = True
        '
        'deleteCancelButton
        '
        Me.deleteCancelButton.Location = New System.Drawing.Point(171, 75)
        Me.deleteCancelButton.Name = "deleteCancelButton"
        Me.deleteCancelButton.Size = New System.Drawing.Size(75, 23)
        Me.deleteCancelButton.TabIndex = 12
        Me.deleteCancelButton.Text = "&Delete"
        Me.deleteCancelButton.UseVisualStyleBackColor = True
        '
        'SizeCodeComboBox
        '
        Me.SizeCodeComboBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CarSizeBindingSource, "SizeCode", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.SizeCodeComboBox.DataSource = Me.CarSizeBindingSource
        Me.SizeCodeComboBox.DisplayMember = "SizeCode"
        Me.SizeCodeComboBox.FormattingEnabled = True
        Me.SizeCodeComboBox.Location = New System.Drawing.Point(85, 48)
        Me.SizeCodeComboBox.Name = "SizeCodeComboBox"
        Me.SizeCodeComboBox.Size = New System.Drawing.Size(100, 21)
        Me.SizeCodeComboBox.TabIndex = 13
        Me.SizeCodeComboBox.ValueMember = "SizeCode"
        '
        'sizeGroupBox
        '
        Me.sizeGroupBox.Controls.Add(Me.recordLabel)
        Me.sizeGroupBox.Controls.Add(SizeLabel)
        Me.sizeGroupBox.Controls.Add(Me.SizeCodeComboBox)
        Me.sizeGroupBox.Controls.Add(Me.MileageRateTextBox)
        Me.sizeGroupBox.Controls.Add(Me.deleteCancelButton)
        Me.sizeGroupBox.Controls.Add(MileageRateLabel)
        Me.sizeGroupBox.Controls.Add(Me.editButton)
        Me.sizeGroupBox.Controls.Add(Me.DailyRateTextBox)
        Me.sizeGroupBox.Controls.Add(Me.addSaveButton)
        Me.sizeGroupBox.Controls.Add(DailyRateLabel)
        Me.sizeGroupBox.Controls.Add(SizeCodeLabel)
        Me.sizeGroupBox.Controls.Add(Me.SizeTextBox)
        Me.sizeGroupBox.ForeColor = System.Drawing.Color.Black
        Me.sizeGroupBox.Location = New System.Drawing.Point(12, 28)
        Me.sizeGroupBox.Name = "sizeGroupBox"
        Me.sizeGroupBox.Size = New System.Drawing.Size(384, 111)
        Me.sizeGroupBox.TabIndex = 14
        Me.sizeGroupBox.TabStop = False
        Me.sizeGroupBox.Text = "Car Size table"
        '
        'recordLabel
        '
        Me.recordLabel.Location = New System.Drawing.Point(252, 80)
        Me.recordLabel.Name = "recordLabel"
        Me.recordLabel.Size = New System.Drawing.Size(121, 18)
        Me.recordLabel.TabIndex = 14
        '
        'vehiclesGroupBox
        '
        Me.vehiclesGroupBox.Controls.Add(Me.VehicleDataGridView)
        Me.vehiclesGroupBox.ForeColor = System.Drawing.Color.Black
        Me.vehiclesGroupBox.Location = New System.Drawing.Point(12, 161)
        Me.vehiclesGroupBox.Name = "vehiclesGroupBox"
        Me.vehiclesGroupBox.Size = New System.Drawing.Size(463, 191)
        Me.vehiclesGroupBox.TabIndex = 15
        Me.vehiclesGroupBox.TabStop = False
        Me.vehiclesGroupBox.Text = "Vehicles table"
        '
        'vehiclesForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(487, 364)
        Me.Controls.Add(Me.vehiclesGroupBox)
        Me.Controls.Add(Me.sizeGroupBox)
        Me.Name = "vehiclesForm"
        Me.Text = "Vehicles"
        CType(Me.CarsDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CarSizeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VehicleBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VehicleDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sizeGroupBox.ResumeLayout(False)
        Me.sizeGroupBox.PerformLayout()
        Me.vehiclesGroupBox.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CarsDataSet As CarsDataSet
    Friend WithEvents CarSizeBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CarSizeTableAdapter As CarsDataSetTableAdapters.CarSizeTableAdapter
    Friend WithEvents VehicleBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents VehicleTableAdapter As CarsDataSetTableAdapters.VehicleTableAdapter
    Friend WithEvents VehicleDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MileageRateTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DailyRateTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SizeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents addSaveButton As System.Windows.Forms.Button
    Friend WithEvents editButton As System.Windows.Forms.Button
    Friend WithEvents deleteCancelButton As System.Windows.Forms.Button
    Friend WithEvents SizeCodeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents sizeGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents recordLabel As System.Windows.Forms.Label
    Friend WithEvents vehiclesGroupBox As System.Windows.Forms.GroupBox
End Class
