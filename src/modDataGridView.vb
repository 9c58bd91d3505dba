''' <summary>
''' Builds one DataGridView column of a chosen kind and places it in a given grid, either appended
''' or inserted at a position. Each branch of BuildColonnes creates the matching column class and
''' copies the same common settings onto it: name, header, width, tooltip, read-only, visibility and
''' read-only back color. It then adds the settings only that kind uses and places the column
''' through the grid's Columns collection. The column name is also its DataPropertyName, so a grid
''' bound to a data source fills the column from the member of that same name.
''' </summary>
Module modDataGridView

    ''' <summary>
    ''' Calandar has no branch in BuildColonnes, so passing it creates and adds no column and raises
    ''' nothing.
    ''' </summary>
    Enum TypeOfColumn
        Button
        TextBox
        ComboBox
        Calandar
        CheckBox
        Link
        Image
    End Enum

#Region "Methodes"

    ' Methode de construction des colonnes  pour un dataGridView
    Public Enum ModeBuildColumn
        ''' <summary>
        ''' Add appends after the last column; Insert places the column at Position, which defaults
        ''' to 0 and so puts it first.
        ''' </summary>
        Add
        Insert
    End Enum

    ''' <summary>
    ''' Some parameters reach only certain kinds: DataSource, DisplayMember and ValueMember only the
    ''' ComboBox branch, AlignRight only Button and TextBox, and Position only Insert. Insert throws
    ''' ArgumentOutOfRangeException when Position is below 0 or above the current column count.
    ''' </summary>
    Public Sub BuildColonnes(ByVal DataGridView As DataGridView, ByVal TypeOfColumn As TypeOfColumn, ByVal Name As String, ByVal HeaderText As String, ByVal ToolTiptext As String, ByVal Width As Integer, ByVal Rezizable As Boolean, ByVal Read_Only As Boolean, ByVal Visible As Boolean, ByVal ModeBuildColumn As ModeBuildColumn, Optional Position As Integer = 0, Optional DataSource As Object = Nothing, Optional DisplayMember As String = Nothing, Optional ValueMember As String = Nothing, Optional AlignRight As Boolean = False)
        ' Stays Color.Empty unless Read_Only is set; an empty back color counts as unset in a cell
        ' style, so editable columns keep the grid's own background while read-only ones turn
        ' beige.
        Dim BackColor_Read_Only As Color
        ' Defaults to NotSet unless AlignRight is given, which lets cells inherit the grid's
        ' alignment instead of forcing one.
        Dim CellAlignment As DataGridViewContentAlignment

        If Read_Only Then
            BackColor_Read_Only = Color.Beige
        End If

        If AlignRight Then
            CellAlignment = DataGridViewContentAlignment.MiddleRight
        End If

        Select Case TypeOfColumn
            Case modDataGridView.TypeOfColumn.Button
                Dim newButtonColumn As New DataGridViewButtonColumn
                newButtonColumn.DataPropertyName = Name
                newButtonColumn.Name = Name
                newButtonColumn.HeaderText = HeaderText
                newButtonColumn.Width = Width
                newButtonColumn.Resizable = If(Rezizable, DataGridViewTriState.True, DataGridViewTriState.False)
                newButtonColumn.ToolTipText = ToolTiptext
                newButtonColumn.ReadOnly = Read_Only
                newButtonColumn.DefaultCellStyle.BackColor = BackColor_Read_Only
                newButtonColumn.Visible = Visible
                newButtonColumn.DefaultCellStyle.Alignment = CellAlignment
                ' Popup buttons draw flat and only look raised while the mouse is over them.
                newButtonColumn.FlatStyle = FlatStyle.Popup
                ' Button, link, combo box and check box columns are not sortable by default, so
                ' each of those branches sets Automatic to let a header click sort them; the text
                ' box column is Automatic already, and the image column stays unsortable.
                newButtonColumn.SortMode = DataGridViewColumnSortMode.Automatic
                Select Case ModeBuildColumn
                    Case modDataGridView.ModeBuildColumn.Add
                        DataGridView.Columns.Add(newButtonColumn)
                    Case modDataGridView.ModeBuildColumn.Insert
                        DataGridView.Columns.Insert(Position, newButtonColumn)
                End Select

            Case modDataGridView.TypeOfColumn.TextBox
                Dim newTextBoxColumn As New DataGridViewTextBoxColumn
                newTextBoxColumn.DataPropertyName = Name
                newTextBoxColumn.Name = Name
                newTextBoxColumn.HeaderText = HeaderText
                newTextBoxColumn.Width = Width
                newTextBoxColumn.Resizable = If(Rezizable, DataGridViewTriState.True, DataGridViewTriState.False)
                newTextBoxColumn.ToolTipText = ToolTiptext
                newTextBoxColumn.ReadOnly = Read_Only
                newTextBoxColumn.DefaultCellStyle.BackColor = BackColor_Read_Only
                newTextBoxColumn.Visible = Visible
                newTextBoxColumn.DefaultCellStyle.Alignment = CellAlignment

                Select Case ModeBuildColumn
                    Case modDataGridView.ModeBuildColumn.Add
                        DataGridView.Columns.Add(newTextBoxColumn)
                    Case modDataGridView.ModeBuildColumn.Insert
                        DataGridView.Columns.Insert(Position, newTextBoxColumn)
                End Select

                ' Only a column whose value type is DateTime gets a fixed format: two-digit day
                ' and month, four-digit year, then 24-hour hours, minutes and seconds; every other
                ' type keeps the default formatting.
                Dim rtype As System.Type
                Dim colTypeCode As System.TypeCode

                rtype = newTextBoxColumn.ValueType
                colTypeCode = System.Type.GetTypeCode(rtype)

                Select Case colTypeCode
                    Case TypeCode.DateTime
                        newTextBoxColumn.DefaultCellStyle.Format = "dd/MM/yyyy HH:mm:ss"
                End Select


            ' Link columns get neither AlignRight nor a flat style, so their cells take the grid's
            ' alignment.
            Case modDataGridView.TypeOfColumn.Link
                Dim newLinkColumn As New DataGridViewLinkColumn
                newLinkColumn.DataPropertyName = Name
                newLinkColumn.Name = Name
                newLinkColumn.HeaderText = HeaderText
                newLinkColumn.Width = Width
                newLinkColumn.Resizable = If(Rezizable, DataGridViewTriState.True, DataGridViewTriState.False)
                newLinkColumn.ToolTipText = ToolTiptext
                newLinkColumn.ReadOnly = Read_Only
                newLinkColumn.DefaultCellStyle.BackColor = BackColor_Read_Only
                newLinkColumn.Visible = Visible
                newLinkColumn.SortMode = DataGridViewColumnSortMode.Automatic
                Select Case ModeBuildColumn
                    Case modDataGridView.ModeBuildColumn.Add
                        DataGridView.Columns.Add(newLinkColumn)
                    Case modDataGridView.ModeBuildColumn.Insert
                        DataGridView.Columns.Insert(Position, newLinkColumn)
                End Select

            Case modDataGridView.TypeOfColumn.ComboBox
                Dim newComboBoxColumn As New DataGridViewComboBoxColumn
                newComboBoxColumn.DataPropertyName = Name
                newComboBoxColumn.Name = Name
                newComboBoxColumn.HeaderText = HeaderText
                newComboBoxColumn.Width = Width
                newComboBoxColumn.Resizable = If(Rezizable, DataGridViewTriState.True, DataGridViewTriState.False)
                newComboBoxColumn.ToolTipText = ToolTiptext
                newComboBoxColumn.ReadOnly = Read_Only
                newComboBoxColumn.DefaultCellStyle.BackColor = BackColor_Read_Only
                newComboBoxColumn.Visible = Visible
                ' Flat draws the drop-down part of each cell flat rather than with the system
                ' look.
                newComboBoxColumn.FlatStyle = FlatStyle.Flat
                ' The list items come from DataSource: DisplayMember names the item member shown
                ' and ValueMember the member stored in the cell. Left at Nothing, the list is
                ' empty; a bound cell value missing from the list makes the grid raise its
                ' DataError event.
                newComboBoxColumn.DataSource = DataSource
                newComboBoxColumn.DisplayMember = DisplayMember
                newComboBoxColumn.ValueMember = ValueMember
                newComboBoxColumn.SortMode = DataGridViewColumnSortMode.Automatic
                Select Case ModeBuildColumn
                    Case modDataGridView.ModeBuildColumn.Add
                        DataGridView.Columns.Add(newComboBoxColumn)
                    Case modDataGridView.ModeBuildColumn.Insert
                        DataGridView.Columns.Insert(Position, newComboBoxColumn)
                End Select

            Case modDataGridView.TypeOfColumn.CheckBox
                Dim newCheckBoxColumn As New DataGridViewCheckBoxColumn
                newCheckBoxColumn.DataPropertyName = Name
                newCheckBoxColumn.Name = Name
                newCheckBoxColumn.HeaderText = HeaderText
                newCheckBoxColumn.Width = Width
                newCheckBoxColumn.Resizable = If(Rezizable, DataGridViewTriState.True, DataGridViewTriState.False)
                newCheckBoxColumn.ToolTipText = ToolTiptext
                newCheckBoxColumn.ReadOnly = Read_Only
                newCheckBoxColumn.DefaultCellStyle.BackColor = BackColor_Read_Only
                newCheckBoxColumn.Visible = Visible
                newCheckBoxColumn.SortMode = DataGridViewColumnSortMode.Automatic
                Select Case ModeBuildColumn
                    Case modDataGridView.ModeBuildColumn.Add
                        DataGridView.Columns.Add(newCheckBoxColumn)
                    Case modDataGridView.ModeBuildColumn.Insert
                        DataGridView.Columns.Insert(Position, newCheckBoxColumn)
                End Select

            Case modDataGridView.TypeOfColumn.Image
                Dim newImageColumn As New DataGridViewImageColumn
                ' Text in these cells is given a transparent color both normally and when
                ' selected, so only the image shows.
                newImageColumn.DefaultCellStyle.ForeColor = Color.Transparent
                newImageColumn.DefaultCellStyle.SelectionForeColor = Color.Transparent
                newImageColumn.DataPropertyName = Name
                newImageColumn.Name = Name
                newImageColumn.HeaderText = HeaderText
                newImageColumn.Width = Width
                newImageColumn.Resizable = If(Rezizable, DataGridViewTriState.True, DataGridViewTriState.False)
                newImageColumn.ToolTipText = ToolTiptext
                newImageColumn.ReadOnly = Read_Only
                newImageColumn.DefaultCellStyle.BackColor = BackColor_Read_Only
                newImageColumn.Visible = Visible
                Select Case ModeBuildColumn
                    Case modDataGridView.ModeBuildColumn.Add
                        DataGridView.Columns.Add(newImageColumn)
                    Case modDataGridView.ModeBuildColumn.Insert
                        DataGridView.Columns.Insert(Position, newImageColumn)
                End Select

        End Select


    End Sub
#End Region

End Module
