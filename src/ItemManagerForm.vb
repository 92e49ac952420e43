''' <summary>
''' Maintains categories and their budget lists in a form backed by OleDb queries through
''' DataAccess.Connection, and prints them. On load, actualizar fills two combos with active
''' categories split by their tipo sign, and CargarCategorias fills gcuentas with name and id.
''' Clicking a gcuentas row stores its id in cSucursal, and CargarPresupuesto then reloads
''' gPresupuesto and gPresupuestoG for that id. The add and delete handlers write to Categorias or
''' Presupuestos and then change the grids in place instead of reloading, so every appended row must
''' keep the column layout its loader builds. lblmenu doubles as the selection flag, and the print
''' handlers carry their row and page position across PrintPage calls in M_Print, M_PrintG and cs,
''' which each print button resets first.
''' </summary>
Public NotInheritable Class ItemManagerForm

    ''' <summary>
    ''' Id of the category row last clicked in gcuentas, taken from its column 1. It is the
    ''' idSucursal filter in CargarPresupuesto and the IdPlanDeCuenta value that the add and delete
    ''' handlers write or match. It stays 0 until a row is clicked.
    ''' </summary>
    Private cSucursal As Long = 0
    ''' <summary>
    ''' Row index from the last MouseDown on gPresupuesto, copied from MouseRow without a range
    ''' check.
    ''' </summary>
    Private nCI As Integer
    ''' <summary>
    ''' Row index from the last MouseDown on gPresupuestoG, copied the same way.
    ''' </summary>
    Private nCG As Integer
    ''' <summary>
    ''' Holds the resource string set by whichever budget grid was clicked last. EliminarPre
    ''' compares it with the same two resource strings to pick the grid to delete from, and while it
    ''' is still Nothing neither branch there runs.
    ''' </summary>
    Private tabla As String

    ''' <summary>
    ''' Stretches the first column of each grid to the grid's width and each combo's column to the
    ''' combo's width, and sets the header row height to 26. It runs after every reload and on each
    ''' gcuentas resize, so the budget grids are resized only when one of those happens.
    ''' </summary>
    Public Sub actulizarcolumnasyFilasG1()
        gcuentas.Cols(0).Width = gcuentas.Width
        gPresupuesto.Cols(0).Width = gPresupuesto.Width
        gPresupuestoG.Cols(0).Width = gPresupuestoG.Width

        C1ComboCat.DefColWidth = C1ComboCat.Width
        C1ComboCat.ColumnWidth = C1ComboCat.Width
        C1ComboGas.DefColWidth = C1ComboGas.Width
        C1ComboGas.ColumnWidth = C1ComboGas.Width

        gcuentas.Rows(0).Height = 26
        gPresupuesto.Rows(0).Height = 26
        gPresupuestoG.Rows(0).Height = 26
    End Sub

    Public Sub CargarPresupuesto()
        Try
            Cursor = Cursors.WaitCursor
            ' Setting Rows.Count to 1 drops every data row but keeps the header, so a reload for
            ' another category never mixes in the previous category's rows.
            Me.gPresupuesto.Rows.Count = 1
            Me.gPresupuestoG.Rows.Count = 1
            Dim dr As OleDb.OleDbDataReader
            dr = DataAccess.Connection.QueryReader("select idPresupuesto, IdCategoria, Nombre,tipo from v_C_categorias where idSucursal=" & CStr(cSucursal) & "")
            If dr.HasRows Then
                Do While dr.Read
                    ' Only the first character of tipo decides the grid: '+' goes to gPresupuesto,
                    ' '-' to gPresupuestoG, and any other sign is skipped. Each row is
                    ' IdCategoria, tab, Nombre, so column 0 holds the id that the add handlers and
                    ' EliminarPre compare and delete by. A null or empty tipo makes CStr or
                    ' Substring throw, which ends the load in the Catch below with only the rows
                    ' read so far and without resizing.
                    If (CStr(dr("tipo")).Substring(0, 1)) = "+" Then
                        gPresupuesto.AddItem(CStr(dr("IdCategoria")) & vbTab & CStr(dr("Nombre")))
                    ElseIf (CStr(dr("tipo")).Substring(0, 1)) = "-" Then
                        gPresupuestoG.AddItem(CStr(dr("IdCategoria")) & vbTab & CStr(dr("Nombre")))
                    End If
                Loop
            End If

            actulizarcolumnasyFilasG1()
            txtCat.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            Cursor = Cursors.Default
            ' Runs on success and on failure, so the connection is closed even when a row throws
            ' partway through.
            DataAccess.Connection.CloseConnection()
        End Try
    End Sub
    ' ############################################
    ' ############################################
    Public Sub CargarCategorias()
        Try
            Cursor = Cursors.WaitCursor
            ' gcuentas is rebuilt from active categories in id order as Nombre, tab, id. Column 1
            ' must stay the id, because gcuentas_MouseDown and eliminarCategorias read it there
            ' and btnAGRe_Click appends rows in the same layout. Column 0 is what the duplicate
            ' check and the category print use.
            Me.gcuentas.Rows.Count = 1
            Dim dr As OleDb.OleDbDataReader
            dr = DataAccess.Connection.QueryReader("Select * From Categorias Where activo = True Order By id")
            If (dr.HasRows) Then
                Do While dr.Read
                    gcuentas.AddItem(CStr(dr("Nombre")) & vbTab & CStr(dr("id")))
                Loop
            End If

            actulizarcolumnasyFilasG1()
            gcuentas.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            Cursor = Cursors.Default
            DataAccess.Connection.CloseConnection()
        End Try
    End Sub
    ' ############################################
    ' ############################################
    Public Sub actualizar()
        ' Fills the two combos from active categories ordered by descripcion. Each item is stored
        ' as 'id;nombre', and the add handlers read it back with GetItemText, taking the id from
        ' column 0 and the name from column 1.
        Dim dr As OleDb.OleDbDataReader = Nothing
        Try
            dr = DataAccess.Connection.QueryReader("select * from Categorias where activo = true order by descripcion")
            ' With no rows returned, neither combo is touched, so any items already in them stay.
            If (dr.HasRows) Then
                With Me.C1ComboCat
                    .ClearItems()
                    Do While dr.Read
                        Dim cr As String = CStr(dr("tipo"))
                        ' Here tipo must equal '+' or '-' exactly, while CargarPresupuesto looks
                        ' only at the first character. Any other value goes to neither combo.
                        If (cr = "+") Then
                            C1ComboCat.AddItem(CStr(dr("id")) & ";" & CStr(dr("nombre")))
                        ElseIf (cr = "-") Then
                            C1ComboGas.AddItem(CStr(dr("id")) & ";" & CStr(dr("nombre")))
                        End If
                    Loop
                End With
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            DataAccess.Connection.CloseConnection()
        End Try
    End Sub
    ' ############################################
    ' ############################################
    Private Sub ItemManagerForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills the combos, then the category grid. The budget grids keep only their header until
        ' a category is clicked. The width lines repeat part of actulizarcolumnasyFilasG1, so
        ' sizing still happens when CargarCategorias leaves through its Catch before reaching it.
        actualizar()
        CargarCategorias()
        gcuentas.Cols(0).Width = gcuentas.Width
        gPresupuesto.Cols(0).Width = gPresupuesto.Width
        gPresupuestoG.Cols(0).Width = gPresupuestoG.Width
        C1ComboCat.DefColWidth = C1ComboCat.Width
        C1ComboCat.ColumnWidth = C1ComboCat.Width
        C1ComboGas.DefColWidth = C1ComboGas.Width
        C1ComboGas.ColumnWidth = C1ComboGas.Width
    End Sub
    Private Sub gcuentas_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gcuentas.SizeChanged
        ' Keeps the stretched columns in step with the new size. Only a gcuentas resize triggers
        ' this.
        actulizarcolumnasyFilasG1()
    End Sub

    Private Sub gcuentas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gcuentas.MouseDown
        ' MouseRow > 0 skips the header row and clicks outside any row. Example: clicking a row
        ' holding 'Casa' and id 7 sets cSucursal to 7 and lblmenu to PRESUPUESTO, a line break and
        ' Casa. That label is no longer the bare 'PRESUPUESTO', which lets Boton_Agregar_Click and
        ' Boton_Eliminar_Click proceed.
        If (gcuentas.MouseRow > 0) Then
            cSucursal = CLng(gcuentas(gcuentas.MouseRow, 1))
            lblmenu.Text = "PRESUPUESTO" & vbCrLf & CStr(gcuentas(gcuentas.MouseRow, 0))
            ' Runs after cSucursal is updated, because its query filters on that value.
            CargarPresupuesto()
            Me.Boton_Agregar.Enabled = True
            Me.Boton_Eliminar.Enabled = True
            ' The selection is moved to the clicked row because eliminarCategorias acts on cp.Row
            ' and EliminarPre's prompt reads gcuentas.Row.
            gcuentas.Row = gcuentas.MouseRow
        End If
    End Sub
    Private Sub gcuentas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gcuentas.Click
    End Sub
    ''' <summary>
    ''' Adds a new active category. An empty name, or a name already in column 0 of gcuentas, is
    ''' refused before any database call. The insert doubles single quotes, so a name containing an
    ''' apostrophe is stored as typed.
    ''' </summary>
    Private Sub btnAGRe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAGRe.Click
        Try
            Dim i As Integer
            Dim aux As Integer
            Dim cp As C1.Win.C1FlexGrid.C1FlexGrid
            cp = gcuentas
            If (txtCat.Text = String.Empty) Then
                MessageBox.Show("Ingresa el nombre de la categoria", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtCat.Focus()
                Exit Sub
            End If
            For i = 1 To cp.Rows.Count - 1
                If (CStr(cp(i, 0)) = txtCat.Text) Then
                    MessageBox.Show("Ya existe la Categoria", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txtCat.Focus()
                    Exit Sub
                End If
            Next
            aux = DataAccess.Connection.RunNonQuery("INSERT INTO Categorias (Nombre,activo,idSucursal) VALUES ('" & Replace(txtCat.Text, "'", "''") & "',True,-1)", String.Empty)
            ' RunNonQuery's return is treated as the number of rows written, and zero skips the id
            ' lookup.
            If (aux = 0) Then
                MessageBox.Show("No se pudo ingresar la Categoria", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' The new id is the largest active id carrying exactly this name, with the name
                ' bound as a parameter rather than joined into the SQL.
                Dim cId As Long = DataAccess.Connection.QueryLong("select max(id) from Categorias where activo=true and Nombre = ?", txtCat.Text)
                ' QueryLong gives -1 when no id comes back, so the grid only gets rows that came
                ' back with a key.
                If (cId > 0) Then
                    ' Appended as name, tab, id so the row matches the layout CargarCategorias
                    ' builds and gcuentas_MouseDown can read the id from column 1.
                    cp.AddItem(txtCat.Text & vbTab & CStr(cId))
                    txtCat.Text = String.Empty
                    txtCat.Focus()
                Else
                    MessageBox.Show("No se pudo obtener el Id de la ultima Categoria ingresada", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
            cp = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Links the category picked in C1ComboCat to the selected gcuentas category as a row of
    ''' gPresupuesto. A bare 'PRESUPUESTO' label means no category is selected, either because none
    ''' was clicked or because eliminarCategorias reset it, so nothing is written.
    ''' </summary>
    Private Sub Boton_Agregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Boton_Agregar.Click
        Dim cp As C1.Win.C1FlexGrid.C1FlexGrid
        Try
            Dim i As Integer
            Dim aux As Integer
            cp = gPresupuesto
            If (lblmenu.Text = "PRESUPUESTO") Then
                MessageBox.Show("debes seleccionar una categoria", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If (C1ComboCat.Text = String.Empty) Then
                MessageBox.Show("Debe seleccionar una Categoria", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                C1ComboCat.Focus()
                Exit Sub
            End If
            ' Duplicates are found by id compared as text. Grid column 0 holds IdCategoria and
            ' combo column 0 holds the id, so '12' in both stops the insert.
            For i = 1 To cp.Rows.Count - 1
                If (CStr(cp(i, 0)) = C1ComboCat.GetItemText(C1ComboCat.SelectedIndex, 0)) Then
                    MessageBox.Show("Ya se ha agregado una categoria de gasto igual al presupuesto", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    C1ComboCat.Focus()
                    Exit Sub
                End If
            Next

            ' Stores cSucursal as IdPlanDeCuenta, the combo id as IdCategoria and the combo name
            ' as Valor, all sent as quoted text. Example: with cSucursal 7 and item '12;Sueldo',
            ' the values are '7', '12' and 'Sueldo'.
            aux = DataAccess.Connection.RunNonQuery("INSERT INTO Presupuestos (IdPlanDeCuenta, IdCategoria, Valor) VALUES ('" & CStr(cSucursal) & "','" & Replace(C1ComboCat.GetItemText(C1ComboCat.SelectedIndex, 0), "'", "''") & "','" & Replace(C1ComboCat.GetItemText(C1ComboCat.SelectedIndex, 1), "'", "''") & "')", String.Empty)

            If (aux = 0) Then
                MessageBox.Show("No se pudo ingresar la Categoria", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' The grid gets id, tab, name, the same layout CargarPresupuesto produces, so the
                ' duplicate check and EliminarPre find the id in column 0.
                cp.AddItem(C1ComboCat.GetItemText(C1ComboCat.SelectedIndex, 0) & vbTab & C1ComboCat.GetItemText(C1ComboCat.SelectedIndex, 1))
                C1ComboCat.Text = String.Empty
                C1ComboCat.Focus()
            End If
            cp = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Does the same work as Boton_Agregar_Click for the '-' side. It takes the item from
    ''' C1ComboGas, checks gPresupuestoG for that id, inserts a Presupuestos row with the same value
    ''' layout and appends the row to gPresupuestoG.
    ''' </summary>
    Private Sub Boton_Eliminar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Boton_Eliminar.Click
        Dim cp As C1.Win.C1FlexGrid.C1FlexGrid
        Try
            Dim i As Integer
            Dim aux As Integer
            cp = gPresupuestoG
            If (lblmenu.Text = "PRESUPUESTO") Then
                MessageBox.Show("debes seleccionar una categoria", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If (C1ComboGas.Text = String.Empty) Then
                MessageBox.Show("Debe seleccionar una Categoria", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                C1ComboGas.Focus()
                Exit Sub
            End If
            For i = 1 To cp.Rows.Count - 1
                If (CStr(cp(i, 0)) = C1ComboGas.GetItemText(C1ComboGas.SelectedIndex, 0)) Then
                    MessageBox.Show("Ya se ha agregado una categoria de gasto igual al presupuesto", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    C1ComboGas.Focus()
                    Exit Sub
                End If
            Next

            aux = DataAccess.Connection.RunNonQuery("INSERT INTO Presupuestos (IdPlanDeCuenta, IdCategoria, Valor) VALUES ('" & CStr(cSucursal) & "','" & Replace(C1ComboGas.GetItemText(C1ComboGas.SelectedIndex, 0), "'", "''") & "','" & Replace(C1ComboGas.GetItemText(C1ComboGas.SelectedIndex, 1), "'", "''") & "')", String.Empty)

            If (aux = 0) Then
                MessageBox.Show("No se pudo ingresar la Categoria", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                cp.AddItem(C1ComboGas.GetItemText(C1ComboGas.SelectedIndex, 0) & vbTab & C1ComboGas.GetItemText(C1ComboGas.SelectedIndex, 1))
                C1ComboGas.Text = String.Empty
                C1ComboGas.Focus()
            End If
            cp = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ' ############################################
    ' ############################################
    Private Sub Boton_AgregarG_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    ' ############################################
    ' ############################################
    Private Sub gPresupuesto_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gPresupuesto.MouseDown
        ' A click on the header or below the last row is stored as well. EliminarPre's Row > 0
        ' test is what keeps such a click from deleting anything.
        nCI = gPresupuesto.MouseRow
        gPresupuesto.Row = nCI
        ' Marks gPresupuesto as the grid EliminarPre deletes from. The first branch there compares
        ' against this same resource id.
        tabla = StringResources.GetString(587025596)
    End Sub
    ' ############################################
    Private Sub gPresupuestoG_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gPresupuestoG.MouseDown
        nCG = gPresupuestoG.MouseRow
        gPresupuestoG.Row = nCG
        ' Marks gPresupuestoG instead, using the resource id that EliminarPre's second branch
        ' compares with. Whichever budget grid was clicked last decides the target.
        tabla = StringResources.GetString(587025382)
    End Sub
    ' ############################################
    ' ############################################
    'ELIMINAR 
    Private Sub mnuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNuevo.Click
        ' Shares eliminarCategorias with tsbotonBorrar, so both paths deactivate the selected
        ' category the same way.
        eliminarCategorias(sender, e)
    End Sub
    ' ############################################
    ' ############################################
    Private Sub Menu_Eliminar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu_Eliminar.Click
        ' Shares EliminarPre with the toolbar button that method handles.
        EliminarPre(sender, e)
    End Sub
    ' ############################################
    ' ############################################
    Private Sub eliminarCategorias(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbotonBorrar.Click
        Dim idRegistro As Integer = 0
        Try
            Dim cp As C1.Win.C1FlexGrid.C1FlexGrid
            cp = gcuentas

            ' Row > 0 requires a data row to be selected. The id comes from column 1, and if that
            ' cell is not numeric, CLng throws into the Catch before any update.
            If (cp.Row > 0) Then
                If (MessageBox.Show("Seguro de eliminar la categoria " & CStr(cp(cp.Row, 0)) & StringResources.GetString(587020285), ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then
                    ' The category is kept but marked inactive, so CargarCategorias no longer lists
                    ' it. The grid row is removed only when this call returns a non-zero value. A
                    ' zero shows the failure message and keeps the row.
                    idRegistro = DataAccess.Connection.RunNonQuery("UPDATE Categorias SET activo = False WHERE id = " & CStr(CLng(cp(cp.Row, 1))) & "", String.Empty)
                    If (idRegistro = 0) Then
                        MessageBox.Show("No se pudo eliminar la Categoria", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        cp.RemoveItem(cp.Row)
                        ' Both budget grids are cut to zero rows, header included.
                        ' CargarPresupuesto sets the count back to 1 on the next category click.
                        gPresupuesto.Rows.Count = 0
                        gPresupuestoG.Rows.Count = 0
                        ' Restoring the bare label makes both add handlers refuse until another
                        ' category is clicked. cSucursal still holds the old id, and only the
                        ' label check keeps it from being used.
                        Me.lblmenu.Text = "PRESUPUESTO"
                        Me.txtCat.Focus()
                    End If
                End If
            End If
            cp = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ' ############################################
    ' ############################################
    Private Sub gPresupuesto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gPresupuesto.Click
    End Sub

    Private Sub gPresupuestoG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gPresupuestoG.Click
    End Sub
    ' ############################################
    ' ############################################
    Private Sub EliminarPre(ByVal sender As Object, ByVal e As System.EventArgs) Handles TsbotonImprimir.Click
        ' Deletes one budget row from the grid that tabla names, after confirmation. The delete
        ' matches IdPlanDeCuenta to cSucursal and binds IdCategoria as a parameter from column 0
        ' of the selected row. The grid row is removed only when RunNonQuery returns a non-zero
        ' value.
        Dim idRegistro As Integer = 0
        Try
            Dim cquincenal As C1.Win.C1FlexGrid.C1FlexGrid
            Dim cquincenalG As C1.Win.C1FlexGrid.C1FlexGrid

            ' Rows.Count > 1 requires at least one data row below the header. The Exit Sub at the
            ' end of this branch keeps the second branch from being tested after the first has
            ' run.
            If tabla = StringResources.GetString(587025596) And gPresupuesto.Rows.Count > 1 Then
                cquincenal = gPresupuesto
                If (cquincenal.Row > 0) Then
                    ' The prompt joins column 0 of the budget row, the name in the current
                    ' gcuentas row and resource strings. gcuentas.Row is the row that
                    ' gcuentas_MouseDown selected.
                    If (MessageBox.Show("Seguro de eliminar el presupuesto " & CStr(cquincenal(cquincenal.Row, 0)) & StringResources.GetString(587058350) & CStr(gcuentas(gcuentas.Row, 0)) & StringResources.GetString(587020285), ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then
                        idRegistro = DataAccess.Connection.RunNonQuery("DELETE FROM Presupuestos WHERE IdPlanDeCuenta = " & CStr(cSucursal) & " AND IdCategoria = ?", String.Empty, CStr(cquincenal(cquincenal.Row, 0)))
                        If (idRegistro = 0) Then
                            MessageBox.Show("No se pudo eliminar el presupuesto", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            cquincenal.RemoveItem(cquincenal.Row)
                        End If
                    End If
                End If
                cquincenal = Nothing
                Exit Sub
            End If

            If tabla = StringResources.GetString(587025382) And gPresupuestoG.Rows.Count > 1 Then
                cquincenalG = gPresupuestoG
                If (cquincenalG.Row > 0) Then
                    If (MessageBox.Show("Seguro de eliminar el presupuesto " & CStr(cquincenalG(cquincenalG.Row, 0)) & StringResources.GetString(587058350) & CStr(gcuentas(gcuentas.Row, 0)) & StringResources.GetString(587020285), ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then
                        idRegistro = DataAccess.Connection.RunNonQuery("DELETE FROM Presupuestos WHERE IdPlanDeCuenta = " & CStr(cSucursal) & " AND IdCategoria = ?", String.Empty, CStr(cquincenalG(cquincenalG.Row, 0)))
                        If (idRegistro = 0) Then
                            MessageBox.Show("No se pudo eliminar el presupuesto", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            cquincenalG.RemoveItem(cquincenalG.Row)
                        End If
                    End If
                End If
                cquincenalG = Nothing
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ' ############################################
    ' ############################################
    Private Sub Imprimir(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbotonEditar.Click
        Try
            ' M_Print = 1 makes the first page start at the first data row below the header, and
            ' cs = 0 makes that page number 1. The dialog allows only whole-document printing.
            M_Print = 1
            cs = 0
            PrintDialog1.AllowSomePages = False
            PrintDialog1.AllowSelection = False
            PrintDialog1.AllowPrintToFile = False
            ' Print raises PrintDocument1.PrintPage once per page until a call leaves HasMorePages
            ' False.
            If PrintDialog1.ShowDialog() <> DialogResult.Cancel Then
                PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
                PrintDocument1.Print()
            End If
        Catch ex As Exception
            MessageBox.Show(StringResources.GetString(587011914) & ex.Message & "", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ' ############################################
    ' ############################################
    Dim M_Print As Integer
    ''' <summary>
    ''' M_Print and M_PrintG hold the next grid row to print, and cs holds the page number. They are
    ''' form fields because each page is a separate PrintPage call that must resume where the
    ''' previous one stopped.
    ''' </summary>
    Dim M_PrintG As Integer
    Dim cs As Integer

    ''' <summary>
    ''' Draws one page of the gcuentas name list. Each call redraws the title block, then prints
    ''' column 0 from row M_Print downward until the rows run out or the page is full.
    ''' </summary>
    Private Sub Imp_grilla_pre_presupuesto_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim PrintFont_empresa, PrintFont_pc, PrintFont_pie_pagina, PrintFont_titulo_nota, PrintFont_titulo, PrintFont As Font
        Try
            Cursor = Cursors.WaitCursor
            Dim textSize As SizeF
            Dim yu As Integer
            Dim yt As Integer
            Dim ys As Integer
            Dim yz As Integer
            Dim yw As Integer
            Dim yv As Integer
            Dim conta As Integer
            Dim pc As C1.Win.C1FlexGrid.C1FlexGrid
            Dim x As Integer
            ' The body font family and size come from settings read with GetSetting, with defaults
            ' when they are unset. conta, the height of one line in that font, is the row step
            ' used below.
            PrintFont_empresa = New Font(GetSetting("Contacasa", "Bal_General", "Estilo_letra", "Microsoft Sans Serif"), CSng(GetSetting("Contacasa", "Bal_General", "Font_Size", "9")), FontStyle.Regular)
            PrintFont_pie_pagina = New Font("Microsoft Sans Serif", 8, FontStyle.Italic)
            PrintFont_pc = New Font("Microsoft Sans Serif", 14, FontStyle.Regular)
            PrintFont_titulo = New Font("Microsoft Sans Serif", 12, FontStyle.Bold Or FontStyle.Underline)
            PrintFont_titulo_nota = New Font("Microsoft Sans Serif", 11, FontStyle.Regular)
            PrintFont = New Font(GetSetting("Contacasa", "Bal_General", "Estilo_letra", "Microsoft Sans Serif"), CSng(GetSetting("Contacasa", "Bal_General", "Font_Size", "9")), FontStyle.Bold Or FontStyle.Underline)
            textSize = e.Graphics.MeasureString("C", PrintFont_empresa)
            conta = CInt(textSize.Height)
            ' ys is the top start and yt the left edge, both read from settings and scaled by
            ' 3.94. Example: X_columna '9' is added numerically to 5, so (9 + 5) * 3.94 = 55.16,
            ' rounded to 55; the default Y of '0' gives ys = 0.
            ys = CInt(CSng(GetSetting("Contacasa", "Bal_General", "Y", "0")) * 3.94)
            yt = CInt((GetSetting("Contacasa", "Bal_General", "X_columna", "9") + 5) * 3.94)

            yu = ys

            ' yw is the right edge used to right-align the page number, and yz is the lowest y a
            ' row may reach before a page break. Portrait and landscape each get their own fixed
            ' pair of values.
            If PrintDocument1.DefaultPageSettings.Landscape = False Then
                yw = 749
                yz = 1070
            Else
                yw = 1111
                yz = 727
            End If
            yv = yw - yt
            e.Graphics.DrawString("PRESUPUESTO", PrintFont_pc, System.Drawing.Brushes.Black, yt, yu)
            yu = yu + CInt(e.Graphics.MeasureString("c", PrintFont_pc).Height)
            e.Graphics.DrawString(ReportDataBridge.ReportHeader & StringResources.GetString(587020369) & ReportDataBridge.DataSourceName, PrintFont_titulo, System.Drawing.Brushes.Black, yt, yu)
            yu = yu + 2 * CInt(e.Graphics.MeasureString("c", PrintFont_titulo).Height)
            e.Graphics.DrawString("INGRESOS", PrintFont, System.Drawing.Brushes.Black, yt, yu)

            yu = CInt(yu + 1.5 * conta)
            cs = cs + 1
            pc = gcuentas
            ' M_Print moves to x + 1 before the overflow test, so the row just drawn is not
            ' repeated. Example: with conta 15, rows starting at y 200 and yz 1070, the 58th row
            ' brings yu to 1070 and ends the page, and the next call starts at row 59.
            For x = M_Print To pc.Rows.Count - 1
                e.Graphics.DrawString(CStr(pc(x, 0)), PrintFont_empresa, System.Drawing.Brushes.Black, yt, yu)
                yu = yu + conta
                M_Print = x + 1
                If yu >= yz Then
                    e.Graphics.DrawString("Continua en la siguiente hoja", PrintFont_pie_pagina, System.Drawing.Brushes.Black, yt, yz + 25)
                    e.Graphics.DrawString("Pagina " & CStr(cs), PrintFont_pie_pagina, System.Drawing.Brushes.Black, yw - (e.Graphics.MeasureString("Pagina " & CStr(cs), PrintFont_pie_pagina).Width), yz + 25)
                    ' Exit Sub still runs the Finally block, so the fonts are disposed and the
                    ' cursor restored on every page, not only the last.
                    e.HasMorePages = True
                    Exit Sub
                End If
            Next
            e.Graphics.DrawString("Continua en la siguiente hoja", PrintFont_pie_pagina, System.Drawing.Brushes.Black, yt, yz + 25)
            e.Graphics.DrawString("Pagina " & CStr(cs), PrintFont_pie_pagina, System.Drawing.Brushes.Black, yw - (e.Graphics.MeasureString("Pagina " & CStr(cs), PrintFont_pie_pagina).Width), yz + 25)
            ' With every row drawn, HasMorePages False ends the job, and the counters return to
            ' their start values for the next print.
            e.HasMorePages = False
            M_Print = 1
            cs = 0
            pc = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            Cursor = Cursors.Default
            If PrintFont_empresa IsNot Nothing Then PrintFont_empresa.Dispose()
            If PrintFont_pc IsNot Nothing Then PrintFont_pc.Dispose()
            If PrintFont_pie_pagina IsNot Nothing Then PrintFont_pie_pagina.Dispose()
            If PrintFont_titulo_nota IsNot Nothing Then PrintFont_titulo_nota.Dispose()
            If PrintFont_titulo IsNot Nothing Then PrintFont_titulo.Dispose()
            If PrintFont IsNot Nothing Then PrintFont.Dispose()
        End Try
    End Sub
    Private Sub Imprimir_pre_presupuestog(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbotonGrabar.Click
        Try
            ' Both row counters return to the first data row and the page count to 0 before
            ' PrintDocument2 starts raising pages.
            M_Print = 1
            M_PrintG = 1
            cs = 0
            PrintDialog2.AllowSomePages = False
            PrintDialog2.AllowSelection = False
            PrintDialog2.AllowPrintToFile = False
            If PrintDialog2.ShowDialog() <> DialogResult.Cancel Then
                PrintDocument2.PrinterSettings = PrintDialog2.PrinterSettings
                PrintDocument2.Print()
            End If
        Catch ex As Exception
            MessageBox.Show(StringResources.GetString(587011914) & ex.Message & "", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Draws one page of the budget report: titles, the lblmenu text (PRESUPUESTO and the category
    ''' name on two lines once a category is chosen), then column 0 of gPresupuesto and of
    ''' gPresupuestoG. Column 0 of both grids holds IdCategoria, as filled by CargarPresupuesto or
    ''' the add handlers.
    ''' </summary>
    Private Sub Imp_grilla_pre_presupuestog_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        Dim PrintFont_empresa, PrintFont_pie_pagina, PrintFont_pc, PrintFont_titulo_nota, PrintFont_gastos, PrintFont_titulo As Font
        Try
            Cursor = Cursors.WaitCursor
            Dim textSize As SizeF
            Dim yu, yt, ys, yz, yw, yv, conta As Integer
            Dim pc, pcg As C1.Win.C1FlexGrid.C1FlexGrid
            Dim x As Integer
            PrintFont_empresa = New Font(GetSetting("Contacasa", "Bal_General", "Estilo_letra", "Microsoft Sans Serif"), CSng(GetSetting("Contacasa", "Bal_General", "Font_Size", "9")), FontStyle.Regular)
            PrintFont_pie_pagina = New Font("Microsoft Sans Serif", 8, FontStyle.Italic)
            PrintFont_pc = New Font("Microsoft Sans Serif", 14, FontStyle.Regular)
            PrintFont_titulo = New Font("Microsoft Sans Serif", 12, FontStyle.Bold Or FontStyle.Underline)
            PrintFont_gastos = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            PrintFont_titulo_nota = New Font(GetSetting("Contacasa", "Bal_General", "Estilo_letra", "Microsoft Sans Serif"), CSng(GetSetting("Contacasa", "Bal_General", "Font_Size", "9")), FontStyle.Bold Or FontStyle.Underline)
            textSize = e.Graphics.MeasureString("C", PrintFont_empresa)
            conta = CInt(textSize.Height)
            ' Margins and page limits are computed the same way as in the PrintDocument1 handler.
            ys = CInt(CSng(GetSetting("Contacasa", "Bal_General", "Y", "0")) * 3.94)
            yt = CInt((GetSetting("Contacasa", "Bal_General", "X_columna", "9") + 5) * 3.94)
            yu = ys
            If PrintDocument2.DefaultPageSettings.Landscape = False Then
                yw = 749
                yz = 1070
            Else
                yw = 1111
                yz = 727
            End If
            yv = yw - yt
            e.Graphics.DrawString("PRESUPUESTO", PrintFont_pc, System.Drawing.Brushes.Black, yt, yu)
            yu = yu + CInt(e.Graphics.MeasureString("c", PrintFont_pc).Height)
            e.Graphics.DrawString(ReportDataBridge.ReportHeader, PrintFont_titulo, System.Drawing.Brushes.Black, yt, yu)
            yu = yu + 3 * CInt(e.Graphics.MeasureString("c", PrintFont_titulo).Height)
            e.Graphics.DrawString(lblmenu.Text, PrintFont_titulo_nota, System.Drawing.Brushes.Black, yt, yu)
            yu = CInt(yu + 1.5 * conta)
            e.Graphics.DrawString("Presupuesto ", PrintFont_gastos, System.Drawing.Brushes.Black, yt, yu)
            yu = CInt(yu + 1.3 * conta)
            cs = cs + 1
            pc = gPresupuesto
            ' Once the first list has finished on an earlier page, M_Print is past the last row,
            ' so this loop draws nothing and only the headings repeat. Example: with 3 data rows
            ' (Rows.Count 4), M_Print ends at 4, and For 4 To 3 runs zero times.
            For x = M_Print To pc.Rows.Count - 1
                e.Graphics.DrawString(CStr(pc(x, 0)), PrintFont_empresa, System.Drawing.Brushes.Black, yt, yu)
                yu = yu + conta
                M_Print = x + 1
                If yu >= yz Then
                    e.Graphics.DrawString("Continua en la siguiente hoja", PrintFont_pie_pagina, System.Drawing.Brushes.Black, yt, yz + 25)
                    e.Graphics.DrawString("Pagina " & CStr(cs), PrintFont_pie_pagina, System.Drawing.Brushes.Black, yw - (e.Graphics.MeasureString("Pagina " & CStr(cs), PrintFont_pie_pagina).Width), yz + 25)
                    e.HasMorePages = True
                    ' A break inside the first list leaves M_PrintG at 1, so the second list
                    ' starts from its first row on a later page.
                    Exit Sub
                End If
            Next
            pc = Nothing
            yu = yu + CInt(conta * 0.5)
            e.Graphics.DrawString("GASTOS ", PrintFont_gastos, System.Drawing.Brushes.Black, yt, yu)
            yu = CInt(yu + 1.3 * conta)
            pcg = gPresupuestoG
            ' Resumes the second list at M_PrintG. Once both lists are complete, the handler
            ' clears HasMorePages and resets all three counters.
            For x = M_PrintG To pcg.Rows.Count - 1
                e.Graphics.DrawString(CStr(pcg(x, 0)), PrintFont_empresa, System.Drawing.Brushes.Black, yt, yu)
                yu = yu + conta
                M_PrintG = x + 1
                If yu >= yz Then
                    e.Graphics.DrawString("Continua en la siguiente hoja", PrintFont_pie_pagina, System.Drawing.Brushes.Black, yt, yz + 25)
                    e.Graphics.DrawString("Pagina " & CStr(cs), PrintFont_pie_pagina, System.Drawing.Brushes.Black, yw - (e.Graphics.MeasureString("Pagina " & CStr(cs), PrintFont_pie_pagina).Width), yz + 25)
                    e.HasMorePages = True
                    Exit Sub
                End If
            Next
            pcg = Nothing
            e.Graphics.DrawString("Continua en la siguiente hoja", PrintFont_pie_pagina, System.Drawing.Brushes.Black, yt, yz + 25)
            e.Graphics.DrawString("Pagina " & CStr(cs), PrintFont_pie_pagina, System.Drawing.Brushes.Black, yw - (e.Graphics.MeasureString("Pagina " & CStr(cs), PrintFont_pie_pagina).Width), yz + 25)
            e.HasMorePages = False
            M_Print = 1
            M_PrintG = 1
            cs = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            Cursor = Cursors.[Default]
            If PrintFont_empresa IsNot Nothing Then PrintFont_empresa.Dispose()
            If PrintFont_pie_pagina IsNot Nothing Then PrintFont_pie_pagina.Dispose()
            If PrintFont_pc IsNot Nothing Then PrintFont_pc.Dispose()
            If PrintFont_titulo_nota IsNot Nothing Then PrintFont_titulo_nota.Dispose()
            If PrintFont_gastos IsNot Nothing Then PrintFont_gastos.Dispose()
            If PrintFont_titulo IsNot Nothing Then PrintFont_titulo.Dispose()
        End Try
    End Sub

    Private Sub Mostar_ayuda(ByVal sender As Object, ByVal e As EventArgs) Handles TsbotonCerar.Click
        ' Opens help using a file name and a topic id, both taken from resource strings.
        ' HelpNavigator.TopicId makes ShowHelp treat the last argument as a topic id.
        Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, StringResources.GetString(587058450))
    End Sub

    Private Sub Cerrar(ByVal sender As Object, ByVal e As EventArgs) Handles tsbutonNuevo.Click
        ' Every handler above writes its change to the database at once, so closing leaves nothing
        ' unsaved.
        Me.Close()
    End Sub

End Class
