''' <summary>
''' Drives the program's own default instances of Form3 and Form6 against rows written here.
''' Runs in zh-CN (LANG=zh_CN.UTF-8), whose short date MariaDB reads.
''' </summary>
Public Class QueryDialogTests
    Implements IDisposable

    ' classID, name, project, time, text: inserted in this order, so r4 has the highest ID.
    Private Shared ReadOnly Records(,) As String = {
        {"T9901", "测试甲", "测试学费", "1999-01-01", "r1"},
        {"T9902", "测试乙", "测试学费", "1999-01-05", "r2"},
        {"T9901", "测试甲", "测试书费", "1999-01-10", "r3"},
        {"T9902", "测试乙", "测试书费", "1999-01-11", "r4"}}

    Private Shared Sub Run(sql As String, ParamArray values() As Object)
        Dim cmd As New MySqlCommand(sql, conn.MySqlConnection1)
        For i = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        conn.MySqlConnection1.Open()
        Try
            cmd.ExecuteNonQuery()
        Finally
            conn.MySqlConnection1.Close()
        End Try
    End Sub

    Public Sub New()
        ' Deletes any T99 rows left by an earlier run that stopped before cleanup. Each test
        ' therefore starts with exactly the two students and four records inserted below.
        Dispose()
        Run("INSERT INTO " + conn.stu + " (classID, name) VALUES (@p0, @p1), (@p2, @p3)", "T9901", "测试甲", "T9902", "测试乙")
        For r = 0 To Records.GetUpperBound(0)
            Run("INSERT INTO " + conn.tab + " (classID, name, project, time, text) VALUES (@p0, @p1, @p2, @p3, @p4)",
                Records(r, 0), Records(r, 1), Records(r, 2), Records(r, 3), Records(r, 4))
        Next
        ' The main window must be showing, because each test works through its button, grid and
        ' caption box.
        Global.tortevik.My.Forms.Form3.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The pattern matches both test classIDs, T9901 and T9902, and nothing else written here.
        Run("DELETE FROM " + conn.tab + " WHERE classID LIKE @p0", "T99%")
        Run("DELETE FROM " + conn.stu + " WHERE classID LIKE @p0", "T99%")
    End Sub

    Private Shared Function Main() As Form3
        Return Global.tortevik.My.Forms.Form3
    End Function

    Private Shared Function Dialog() As Form6
        Return Global.tortevik.My.Forms.Form6
    End Function

    ''' <summary>The 备注 of the rows the grid shows, top to bottom.</summary>
    Private Shared Function GridRows() As String
        ' The grid's order is kept, so a date-only query gives "r3,r2,r1".
        Return String.Join(",", From row As DataGridViewRow In Main.DataGridView1.Rows Select row.Cells("备注").Value)
    End Function

    ''' <summary>
    ''' Opens the dialog with the main window's 查询 button and runs the steps in it; closes it if
    ''' they leave it open. Returns whether they did.
    ''' </summary>
    Private Shared Function Open(steps As Action(Of Form6)) As Boolean
        ' ShowDialog does not return inside PerformClick until the dialog closes. The steps
        ' therefore run from Application.Idle, which fires while the dialog's loop waits for
        ' input.
        Dim dlg = Dialog()
        Dim stayedOpen As Boolean, failure As Exception = Nothing
        Dim run As EventHandler = Nothing
        run = Sub()
                  ' The handler removes itself before it does anything else, so the steps run once
                  ' and not on every later idle.
                  RemoveHandler Application.Idle, run
                  Try
                      steps(dlg)
                  Catch ex As Exception
                      ' The exception is kept and rethrown after the dialog's loop has returned.
                      failure = ex
                  End Try
                  ' Read before Close, so it shows whether the steps themselves closed the dialog,
                  ' for example through a successful query.
                  stayedOpen = dlg.Visible
                  If stayedOpen Then dlg.Close()
              End Sub
        AddHandler Application.Idle, run
        Main.ToolStripButton1.PerformClick()
        If failure IsNot Nothing Then Throw failure
        Return stayedOpen
    End Function

    ''' <summary>Runs a query in a newly opened dialog; returns whether the dialog stayed open.</summary>
    Private Shared Function Query(byDate As Boolean, byProject As Boolean, byName As Boolean, project As String, name As String) As Boolean
        Return Open(Sub(dlg)
                        ' This range covers r1 (01-01), r2 (01-05) and r3 (01-10) but not r4
                        ' (01-11).
                        dlg.DateTimePicker1.Value = New Date(1999, 1, 1)
                        dlg.DateTimePicker2.Value = New Date(1999, 1, 10)
                        dlg.CheckBox1.Checked = byDate
                        dlg.CheckBox2.Checked = byProject
                        dlg.CheckBox3.Checked = byName
                        dlg.ComboBox1.Text = project
                        dlg.ComboBox2.Text = name
                        dlg.Button4.PerformClick()
                    End Sub)
    End Function

    <Fact>
    Public Sub StartOpensQueryDialogFromMainWindow()
        Dim modal As Boolean = False
        Open(Sub(dlg) modal = dlg.Modal)
        Assert.True(modal)
    End Sub

    <Fact>
    Public Sub OpeningDialogListsProjectsOnceAndAllNames()
        Dim projects As List(Of String) = Nothing, names As List(Of String) = Nothing
        Open(Sub(dlg)
                 ' GetItemText gives the text each item displays. Assert.Single below checks that
                 ' each project appears exactly once, although each one is stored in two records.
                 projects = (From item In dlg.ComboBox1.Items Select dlg.ComboBox1.GetItemText(item)).ToList()
                 names = (From item In dlg.ComboBox2.Items Select dlg.ComboBox2.GetItemText(item)).ToList()
             End Sub)
        Assert.Single(projects, "测试学费")
        Assert.Single(projects, "测试书费")
        Assert.Contains("测试甲", names)
        Assert.Contains("测试乙", names)
    End Sub

    <Fact>
    Public Sub SelectAllChecksAndClearsTheFilters()
        ' The dialog is never shown here, yet the checkboxes' change handlers still run when their
        ' state is set.
        Dim boxes = {Dialog.CheckBox1, Dialog.CheckBox2, Dialog.CheckBox3}
        Dialog.CheckBox4.CheckState = CheckState.Indeterminate
        Assert.All(boxes, Sub(box) Assert.True(box.Checked))
        Dialog.CheckBox4.Checked = False
        Assert.All(boxes, Sub(box) Assert.False(box.Checked))
        Dialog.CheckBox4.Checked = True
        Assert.All(boxes, Sub(box) Assert.True(box.Checked))
        Dialog.CheckBox2.Checked = False
        ' Clearing one filter box must also clear the select-all box, as checked on the next line.
        Assert.Equal({True, False, True}, From box In boxes Select box.Checked)
        Assert.False(Dialog.CheckBox4.Checked)
    End Sub

    ''' <summary>
    ''' Example from the fifth case: the date range keeps r1 to r3, and the name 测试乙 then keeps only
    ''' r2, because r4 falls outside the range.
    ''' </summary>
    <Theory>
    <InlineData(True, False, False, "", "", "r3,r2,r1", "查询时间：1999/1/1至1999/1/10")>
    <InlineData(False, True, False, "测试学费", "", "r2,r1", "测试学费")>
    <InlineData(False, False, True, "", "测试甲", "r3,r1", "测试甲")>
    <InlineData(True, True, True, "测试学费", "测试甲", "r1", "查询时间：1999/1/1至1999/1/10  测试甲 测试学费")>
    <InlineData(True, False, True, "", "测试乙", "r2", "查询时间：1999/1/1至1999/1/10  测试乙")>
    <InlineData(True, True, False, "测试书费", "", "r3", "查询时间：1999/1/1至1999/1/10  测试书费")>
    <InlineData(False, True, True, "测试书费", "测试乙", "r4", "  测试乙 测试书费")>
    Public Sub QueryShowsMatchingRowsNewestFirst(byDate As Boolean, byProject As Boolean, byName As Boolean, project As String, name As String, rows As String, caption As String)
        ' False means the query closed the dialog.
        Assert.False(Query(byDate, byProject, byName, project, name))
        Assert.True(Main.DataGridView1.Visible)
        Assert.Equal(rows, GridRows())
        ' The navigator counts the same rows as the grid shows, for example 2 for "r2,r1".
        Assert.Equal(rows.Split(","c).Length, Main.BindingNavigator1.BindingSource.Count)
        Assert.Equal(caption, Main.ToolStripTextBox1.Text)
    End Sub

    <Fact>
    Public Sub QueryWithNoFilterKeepsDialogAndGrid()
        Query(True, False, False, "", "")
        ' With no filter checked, the dialog stays open and the grid still shows the first query's
        ' rows.
        Assert.True(Query(False, False, False, "", ""))
        Assert.Equal("r3,r2,r1", GridRows())
    End Sub

    <Fact>
    Public Sub CloseLeavesGridAndResults()
        Query(False, True, False, "测试学费", "")
        ' Checking a box and then pressing Button2 closes the dialog without querying. The grid,
        ' the dataset table and the caption keep the 测试学费 results.
        Assert.False(Open(Sub(dlg)
                              dlg.CheckBox3.Checked = True
                              dlg.Button2.PerformClick()
                          End Sub))
        Assert.Equal("r2,r1", GridRows())
        Assert.Equal(2, conn.sqlset.Tables(conn.tab).Rows.Count)
        Assert.Equal("测试学费", Main.ToolStripTextBox1.Text)
    End Sub

End Class
