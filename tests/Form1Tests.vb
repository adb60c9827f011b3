''' <summary>
''' Checks Form1's order grid by creating and showing the form, finding controls by name, and
''' asserting on row contents, column widths, alignment and wrap settings. Button1 is clicked twice
''' to check that it switches between two orders. FormatDataGridView is also applied to a separately
''' bound grid to check that it styles by column name.
''' </summary>
Public Class Form1Tests

    ''' <summary>
    ''' Looks the control up by name in the form's own Controls; CType fails if that control is not
    ''' a DataGridView.
    ''' </summary>
    Private Shared Function Grid(ByVal f As Form, ByVal name As String) As DataGridView
        Return CType(f.Controls(name), DataGridView)
    End Function

    ''' <summary>
    ''' Builds a one-row, two-column table whose column names come from the arguments, then binds it
    ''' to a new grid. The grid is added to the form before binding.
    ''' </summary>
    Private Shared Function BoundGrid(ByVal f As Form, ByVal quantity As String, ByVal name As String) As DataGridView
        Dim t As New DataTable
        t.Columns.Add(quantity)
        t.Columns.Add(name)
        t.Rows.Add("1", "AGUA JAMAICA")
        Dim g As New DataGridView
        f.Controls.Add(g)
        g.DataSource = t
        Return g
    End Function

    <Fact>
    Public Sub Start_ShowsTheLoadOrderWithItsLook()
        Using f As New TestDGVWordWrap.Form1
            f.Show()
            Dim g As DataGridView = Grid(f, "DataGridView1")
            ' The load order has ten rows, and its last row has an empty quantity with "Comedor"
            ' as its text.
            Assert.Equal(10, g.Rows.Count)
            Assert.Equal("1", g.Rows(0).Cells(0).Value)
            Assert.Equal("ENSALADA DE POLLO CON CARNE", g.Rows(0).Cells(1).Value)
            Assert.Equal("", g.Rows(9).Cells(0).Value)
            Assert.Equal("Comedor", g.Rows(9).Cells(1).Value)
            Assert.Equal(27, g.Columns("aCan2").Width)
            Assert.Equal(DataGridViewContentAlignment.MiddleRight, g.Columns("aCan2").DefaultCellStyle.Alignment)
            Assert.Equal(169, g.Columns("aNomL").Width)
            Assert.Equal(DataGridViewTriState.True, g.DefaultCellStyle.WrapMode)
            Assert.Equal(DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders, g.AutoSizeRowsMode)
        End Using
    End Sub

    <Fact>
    Public Sub Button1_SwapsTheOrderAndFitsTheRows()
        Using f As New TestDGVWordWrap.Form1
            f.Show()
            Dim g As DataGridView = Grid(f, "DataGridView1")
            Dim b As Button = CType(f.Controls("Button1"), Button)
            b.PerformClick()
            ' After one click the grid shows a different order with eleven rows. A second click
            ' brings the first order's dishes back, still with eleven rows.
            Assert.Equal(11, g.Rows.Count)
            Assert.Equal("2", g.Rows(0).Cells(0).Value)
            Assert.Equal("MILANESA DE RES CON ARROZ", g.Rows(0).Cells(1).Value)
            Assert.Equal("", g.Rows(10).Cells(0).Value)
            Assert.Equal("Comedor", g.Rows(10).Cells(1).Value)
            For Each r As DataGridViewRow In g.Rows
                ' Each row must be at least as tall as its wrapped cell content needs.
                Assert.True(r.Height >= r.GetPreferredHeight(r.Index, DataGridViewAutoSizeRowMode.AllCellsExceptHeader, True))
            Next
            b.PerformClick()
            Assert.Equal(11, g.Rows.Count)
            Assert.Equal("1", g.Rows(0).Cells(0).Value)
            Assert.Equal("AGUA JAMAICA", g.Rows(0).Cells(1).Value)
            Assert.Equal("Comedor", g.Rows(10).Cells(1).Value)
        End Using
    End Sub

    <Fact>
    Public Sub FormatDataGridView_GivesABoundGridTheSameLook()
        Using f As New TestDGVWordWrap.Form1
            f.Show()
            ' These column names match the ones Form1 styles, so the same widths and alignment are
            ' expected.
            Dim g As DataGridView = BoundGrid(f, "aCan2", "aNomL")
            f.FormatDataGridView(g)
            Assert.Equal(27, g.Columns("aCan2").Width)
            Assert.Equal(DataGridViewContentAlignment.MiddleRight, g.Columns("aCan2").DefaultCellStyle.Alignment)
            Assert.Equal(169, g.Columns("aNomL").Width)
            Assert.Equal(DataGridViewTriState.True, g.DefaultCellStyle.WrapMode)
            Assert.True(g.ReadOnly)
            Assert.False(g.RowHeadersVisible)
            Assert.Empty(g.SelectedCells)
        End Using
    End Sub

    <Fact>
    Public Sub FormatDataGridView_KeepsOtherColumnsWidthsAndIgnoresNothing()
        Using f As New TestDGVWordWrap.Form1
            f.Show()
            ' These column names are not ones Form1 styles, so both widths must stay at the grid's
            ' default.
            Dim g As DataGridView = BoundGrid(f, "Qty", "Dish")
            Dim before As Integer = g.Columns("Qty").Width
            f.FormatDataGridView(g)
            Assert.Equal(before, g.Columns("Qty").Width)
            Assert.Equal(before, g.Columns("Dish").Width)
            ' Passes only if FormatDataGridView does not throw when given Nothing.
            f.FormatDataGridView(Nothing)
        End Using
    End Sub

End Class
