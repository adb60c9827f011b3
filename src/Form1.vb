' A form shows an order list in a grid bound to a DataTable, with a quantity column and an item
' column, and a button swaps the list between two fixed sets of rows. Form1_Load builds and binds
' the table, then styles the grid. Button1_Click empties the same table, flips bolR and refills
' the table in one of two orders. It depends on the columns and binding that Form1_Load sets up.
' FormatDataGridView applies the same styling to any grid passed to it and then clears its
' selection.
Imports System.Windows.Forms.DataGridView
Public Class Form1
    ''' <summary>
    ''' This is the shared table behind the grid. Form1_Load replaces it and binds it once.
    ''' Button1_Click only clears and refills this same instance, so the grid stays bound to it.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Chooses which row set the next click shows. Form1_Load sets it to True, so the first click
    ''' flips it to False and loads the Else set.
    ''' </summary>
    Dim bolR As Boolean

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dr As DataRow
        ' Columns are added by name only, so both hold strings. Each Item(0) and Item(1) below
        ' refers to them by position: 0 is aCan2 and 1 is aNomL.
        dt = New DataTable
        With dt
            .Columns.Add("aCan2")
            .Columns.Add("aNomL")

            dr = .NewRow
            dr.Item(0) = "1" : dr.Item(1) = "ENSALADA DE POLLO CON CARNE"
            .Rows.Add(dr)
            dr = .NewRow
            dr.Item(0) = "2" : dr.Item(1) = "MILANESA DE RES CON ARROZ"
            .Rows.Add(dr)
            dr = .NewRow
            dr.Item(0) = "1" : dr.Item(1) = "AGUA JAMAICA"
            .Rows.Add(dr)
            dr = .NewRow
            dr.Item(0) = "1" : dr.Item(1) = "ENSALADA DE POLLO CON CARNE"
            .Rows.Add(dr)
            dr = .NewRow
            dr.Item(0) = "2" : dr.Item(1) = "MILANESA DE RES CON ARROZ"
            .Rows.Add(dr)
            dr = .NewRow
            dr.Item(0) = "1" : dr.Item(1) = "AGUA JAMAICA"
            .Rows.Add(dr)
            dr = .NewRow
            dr.Item(0) = "1" : dr.Item(1) = "ENSALADA DE POLLO CON CARNE"
            .Rows.Add(dr)
            dr = .NewRow
            dr.Item(0) = "2" : dr.Item(1) = "MILANESA DE RES CON ARROZ"
            .Rows.Add(dr)
            dr = .NewRow
            dr.Item(0) = "1" : dr.Item(1) = "AGUA JAMAICA"
            .Rows.Add(dr)
            dr = .NewRow
            ' The closing row has an empty quantity and only a label. Both sets in Button1_Click
            ' also end with this row.
            dr.Item(0) = "" : dr.Item(1) = "Comedor"
            .Rows.Add(dr)
        End With

        'Configurar DataGridView
        DataGridView1.DataSource = dt
        DataGridView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12, System.Drawing.FontStyle.Bold)
        DataGridView1.ReadOnly = True
        DataGridView1.AllowUserToAddRows = False
        ' The cells cannot be edited because ReadOnly is True, but whole rows can still be
        ' deleted, which removes them from the bound table.
        DataGridView1.AllowUserToDeleteRows = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.AllowUserToResizeColumns = False
        DataGridView1.AllowUserToResizeRows = False
        DataGridView1.AdvancedCellBorderStyle.Left = DataGridViewAdvancedCellBorderStyle.None
        DataGridView1.AdvancedCellBorderStyle.Right = DataGridViewAdvancedCellBorderStyle.None
        DataGridView1.AdvancedCellBorderStyle.Bottom = DataGridViewAdvancedCellBorderStyle.None
        DataGridView1.AdvancedCellBorderStyle.Top = DataGridViewAdvancedCellBorderStyle.None
        DataGridView1.RowTemplate.ReadOnly = True
        ' 16 is only the starting height. The autosize mode set at the end of this method grows
        ' rows whose wrapped text needs more space.
        DataGridView1.RowTemplate.Height = 16
        DataGridView1.RowTemplate.Resizable = DataGridViewTriState.False
        ' Wrapping lets names longer than the fixed item-column width spill onto extra lines
        ' instead of being cut off.
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.ColumnHeadersVisible = False
        DataGridView1.RowHeadersVisible = False

        Dim cs1 As New DataGridViewCellStyle
        With cs1
            .BackColor = Color.LightGray
        End With
        Dim cs2 As New DataGridViewCellStyle
        With cs2
            .BackColor = Color.White
        End With
        DataGridView1.RowsDefaultCellStyle = cs1
        ' The alternating style overrides odd-index rows. Row 0 is light gray, row 1 is white, row
        ' 2 is light gray, and so on.
        DataGridView1.AlternatingRowsDefaultCellStyle = cs2
        DataGridView1.BackgroundColor = Color.White
        DataGridView1.DefaultCellStyle.SelectionBackColor = SystemColors.ActiveCaption
        DataGridView1.DefaultCellStyle.SelectionForeColor = Color.Black
        'Formatear celdas-columnas-filas
        Dim vC As DataGridViewColumn

        For Each vC In DataGridView1.Columns
            ' Header text is still set here even though headers are hidden below. The two fixed
            ' widths, 27 and 169, add up to 196 pixels.
            If vC.HeaderText = "aCan2" Then vC.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            If vC.HeaderText = "aCan2" Then vC.Width = 27
            If vC.HeaderText = "aNomL" Then vC.Width = 169
        Next

        ' This is set after the widths are fixed, so row heights are measured against the final
        ' column widths.
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders

        bolR = True

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim dr As DataRow

        ' Only the rows are removed; the columns and the binding stay, so the grid refreshes as
        ' each new row is added. The new rows' heights are measured at the end.
        dt.Clear()

        ' The flag alternates on each click. The first click gives False and the Else list, the
        ' second gives True and the If list, then the pattern repeats. Each list adds 11 rows,
        ' counting the closing row.
        bolR = Not bolR

        If bolR = True Then

            dr = dt.NewRow
            dr.Item(0) = "1" : dr.Item(1) = "AGUA JAMAICA"
            dt.Rows.Add(dr)
            dr = dt.NewRow
            dr.Item(0) = "2" : dr.Item(1) = "MILANESA DE RES CON ARROZ"
            dt.Rows.Add(dr)
            dr = dt.NewRow
            dr.Item(0) = "1" : dr.Item(1) = "ENSALADA DE POLLO CON CARNE"
            dt.Rows.Add(dr)
            dr = dt.NewRow
            dr.Item(0) = "1" : dr.Item(1) = "AGUA JAMAICA"
            dt.Rows.Add(dr)
            dr = dt.NewRow
            dr.Item(0) = "1" : dr.Item(1) = "ENSALADA DE POLLO CON CARNE"
            dt.Rows.Add(dr)
            dr = dt.NewRow
            dr.Item(0) = "2" : dr.Item(1) = "MILANESA DE RES CON ARROZ"
            dt.Rows.Add(dr)
            dr = dt.NewRow
            dr.Item(0) = "1" : dr.Item(1) = "AGUA JAMAICA"
            dt.Rows.Add(dr)
            dr = dt.NewRow
            dr.Item(0) = "2" : dr.Item(1) = "MILANESA DE RES CON ARROZ"
            dt.Rows.Add(dr)
            dr = dt.NewRow
            dr.Item(0) = "1" : dr.Item(1) = "AGUA JAMAICA"
            dt.Rows.Add(dr)
            dr = dt.NewRow
            dr.Item(0) = "1" : dr.Item(1) = "ENSALADA DE POLLO CON CARNE"
            dt.Rows.Add(dr)
            dr = dt.NewRow
            dr.Item(0) = "" : dr.Item(1) = "Comedor"
            dt.Rows.Add(dr)
        Else
            dr = dt.NewRow
            dr.Item(0) = "2" : dr.Item(1) = "MILANESA DE RES CON ARROZ"
            dt.Rows.Add(dr)
            dr = dt.NewRow
            dr.Item(0) = "1" : dr.Item(1) = "ENSALADA DE POLLO CON CARNE"
            dt.Rows.Add(dr)
            dr = dt.NewRow
            dr.Item(0) = "1" : dr.Item(1) = "AGUA JAMAICA"
            dt.Rows.Add(dr)
            dr = dt.NewRow
            dr.Item(0) = "2" : dr.Item(1) = "MILANESA DE RES CON ARROZ"
            dt.Rows.Add(dr)
            dr = dt.NewRow
            dr.Item(0) = "1" : dr.Item(1) = "AGUA JAMAICA"
            dt.Rows.Add(dr)
            dr = dt.NewRow
            dr.Item(0) = "1" : dr.Item(1) = "ENSALADA DE POLLO CON CARNE"
            dt.Rows.Add(dr)
            dr = dt.NewRow
            dr.Item(0) = "2" : dr.Item(1) = "MILANESA DE RES CON ARROZ"
            dt.Rows.Add(dr)
            dr = dt.NewRow
            dr.Item(0) = "1" : dr.Item(1) = "AGUA JAMAICA"
            dt.Rows.Add(dr)
            dr = dt.NewRow
            dr.Item(0) = "1" : dr.Item(1) = "ENSALADA DE POLLO CON CARNE"
            dt.Rows.Add(dr)
            dr = dt.NewRow
            dr.Item(0) = "1" : dr.Item(1) = "AGUA JAMAICA"
            dt.Rows.Add(dr)
            dr = dt.NewRow
            dr.Item(0) = "" : dr.Item(1) = "Comedor"
            dt.Rows.Add(dr)
        End If
        ' Row heights are measured once more with the same mode used at load, so rows that now
        ' hold longer names grow to fit.
        DataGridView1.AutoResizeRows(DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders)
    End Sub

    ''' <summary>
    ''' This repeats the styling from Form1_Load for any grid and also clears the selection. Call it
    ''' after the grid is bound, because the width loop only finds columns that already exist.
    ''' </summary>
    Sub FormatDataGridView(ByVal dgView As DataGridView)
        ' If no grid is passed, the method returns without changing anything.
        If IsNothing(dgView) Then Exit Sub

        'Configurar DataGridView
        dgView.Font = New System.Drawing.Font("Microsoft Sans Serif", 12, System.Drawing.FontStyle.Bold)
        dgView.ReadOnly = True
        dgView.AllowUserToAddRows = False
        dgView.AllowUserToDeleteRows = True
        dgView.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgView.AllowUserToResizeColumns = False
        dgView.AllowUserToResizeRows = False
        dgView.AdvancedCellBorderStyle.Left = DataGridViewAdvancedCellBorderStyle.None
        dgView.AdvancedCellBorderStyle.Right = DataGridViewAdvancedCellBorderStyle.None
        dgView.AdvancedCellBorderStyle.Bottom = DataGridViewAdvancedCellBorderStyle.None
        dgView.AdvancedCellBorderStyle.Top = DataGridViewAdvancedCellBorderStyle.None
        dgView.RowTemplate.ReadOnly = True
        dgView.RowTemplate.Height = 16
        dgView.RowTemplate.Resizable = DataGridViewTriState.False
        dgView.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        dgView.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgView.ColumnHeadersVisible = False
        dgView.RowHeadersVisible = False

        Dim cs1 As New DataGridViewCellStyle
        With cs1
            .BackColor = Color.LightGray
        End With
        Dim cs2 As New DataGridViewCellStyle
        With cs2
            .BackColor = Color.White
        End With
        dgView.RowsDefaultCellStyle = cs1
        dgView.AlternatingRowsDefaultCellStyle = cs2
        dgView.BackgroundColor = Color.White
        dgView.DefaultCellStyle.SelectionBackColor = SystemColors.ActiveCaption
        dgView.DefaultCellStyle.SelectionForeColor = Color.Black
        'Formatear celdas-columnas-filas
        Dim vC As DataGridViewColumn

        ' An unbound grid, or one without columns named aCan2 or aNomL, keeps its default widths
        ' because nothing here matches.
        For Each vC In dgView.Columns
            If vC.HeaderText = "aCan2" Then vC.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            If vC.HeaderText = "aCan2" Then vC.Width = 27
            If vC.HeaderText = "aNomL" Then vC.Width = 169
        Next

        dgView.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        ' This removes the highlight from the first row, which the grid usually selects when it is
        ' bound.
        dgView.ClearSelection()

    End Sub

End Class
