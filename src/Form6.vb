' Lets the user pick any mix of three filters (a date range, a project and a student name), runs
' the matching query on the table named by conn.tab, and shows the result in Form3's grid. On
' load, both combo boxes are bound to lists read through conn's adapters. The check boxes decide
' which filters apply, and CheckBox4 acts as select-all over the other three. Button4 runs the one
' branch that matches the current check states: it refills the shared conn.sqlset, rebinds Form3's
' grid and navigator through conn.BindingSource4, writes a caption and closes this form. Because
' the data objects live in conn, the table named by conn.tab must already exist in conn.sqlset
' before any query runs.
Imports MySql.Data.MySqlClient
Public Class Form6

    ''' <summary>
    ''' Fills two fresh DataSets so the choices reflect the database each time the form opens.
    ''' ComboBox1 lists the project column of the conn.tab table, and ComboBox2 lists the name
    ''' column of the conn.stu table.
    ''' </summary>
    Private Sub Form6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ds1 As New DataSet
        conn.MySqlDataAdapter2.Fill(ds1, conn.tab)
        ' The combo box is attached to the BindingSource before the BindingSource gets its data.
        ' The source tells its bound controls when DataSource and DataMember change, so the list
        ' still fills.
        Me.ComboBox1.DataSource = conn.BindingSource5
        conn.BindingSource5.DataSource = ds1
        conn.BindingSource5.DataMember = conn.tab
        Me.ComboBox1.DisplayMember = "project"

        Dim ds As New DataSet
        conn.MySqlDataAdapter5.Fill(ds, conn.stu)
        Me.ComboBox2.DataSource = conn.BindingSource3
        conn.BindingSource3.DataSource = ds
        conn.BindingSource3.DataMember = conn.stu
        Me.ComboBox2.DisplayMember = "name"

    End Sub

    ''' <summary>
    ''' When CheckBox4 is turned off, the three filters are cleared only if all three were on, which
    ''' means the user unchecked select-all directly. If CheckBox4 went off because one filter was
    ''' unchecked, that filter is already off, so the other two keep their state.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If CheckBox4.Checked = True Then
            CheckBox1.Checked = True
            CheckBox2.Checked = True
            CheckBox3.Checked = True
        ElseIf CheckBox4.Checked = False And CheckBox1.Checked = True And CheckBox2.Checked = True And CheckBox3.Checked = True Then
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            CheckBox3.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Unchecking one filter also unchecks select-all. Its handler then finds that filter off and
    ''' leaves the other two as they are. When select-all is already off, setting it to False
    ''' raises no event.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = False Then
            CheckBox4.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same cascade as CheckBox1: turning off the project filter turns off select-all.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = False Then
            CheckBox4.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same cascade as CheckBox1: turning off the name filter turns off select-all.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = False Then
            CheckBox4.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' CheckBox1 selects the date range, CheckBox2 the project from ComboBox1, and CheckBox3 the
    ''' name from ComboBox2. Each of the six If blocks matches one exact combination and ends with
    ''' Exit Sub. When all three boxes are off, no block matches: nothing is queried and this form
    ''' stays open.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If CheckBox1.Checked = True And CheckBox2.Checked = False And CheckBox3.Checked = False Then
            ' The table name is joined into the SQL text. The filter values go in as parameters,
            ' and the dates are passed as the pickers' display text, so both bounds are inclusive.
            Dim MySqlDataAdapter3 As New MySqlDataAdapter("SELECT  ID AS 流水号,classID AS 学号,name AS 姓名,project AS 项目,time AS 日期,pay AS 已交,spay AS 应交,text AS 备注  FROM " + conn.tab + " WHERE time >= @time1 AND time <=@time2 order  by ID desc", conn.MySqlConnection1)
            MySqlDataAdapter3.SelectCommand.Parameters.AddWithValue("@time1", DateTimePicker1.Text)
            MySqlDataAdapter3.SelectCommand.Parameters.AddWithValue("@time2", DateTimePicker2.Text)
            ' Fill adds rows to an existing table. Clearing first means the grid shows only this
            ' query's rows, not the previous result plus the new one.
            conn.sqlset.Tables(conn.tab).Rows.Clear()
            MySqlDataAdapter3.Fill(conn.sqlset, conn.tab)
            ' The grid is made visible and rebound through conn.BindingSource4, and the navigator
            ' is pointed at the same source, so paging and the grid stay in step.
            tortevik.Form3.DataGridView1.Visible = True
            conn.BindingSource4.DataSource = conn.sqlset
            conn.BindingSource4.DataMember = conn.tab
            tortevik.Form3.BindingNavigator1.BindingSource = conn.BindingSource4
            ' Setting DataSource to Nothing before rebinding the same BindingSource makes the grid
            ' rebuild its columns from the aliased result set.
            tortevik.Form3.DataGridView1.DataSource = Nothing
            tortevik.Form3.DataGridView1.DataSource = conn.BindingSource4
            ' The caption on Form3's toolbar records which filter produced the rows; here it shows
            ' the two picker dates.
            tortevik.Form3.ToolStripTextBox1.Text = "查询时间：" + DateTimePicker1.Text + "至" + DateTimePicker2.Text
            ' The dialog closes only after a query has run and Form3 has been updated.
            Me.Close()
            Exit Sub
        End If

        ' Project only: rows whose project equals ComboBox1's current text, newest ID first.
        If CheckBox1.Checked = False And CheckBox2.Checked = True And CheckBox3.Checked = False Then
            Dim MySqlDataAdapter3 As New MySqlDataAdapter("select ID AS 流水号,classID AS 学号,name AS 姓名,project AS 项目,time AS 日期,pay AS 已交,spay AS 应交,text AS 备注 from " + conn.tab + " WHERE project = @project order  by ID desc ", conn.MySqlConnection1)
            MySqlDataAdapter3.SelectCommand.Parameters.AddWithValue("@project", Me.ComboBox1.Text)
            conn.sqlset.Tables(conn.tab).Rows.Clear()
            MySqlDataAdapter3.Fill(conn.sqlset, conn.tab)
            tortevik.Form3.DataGridView1.Visible = True
            conn.BindingSource4.DataSource = conn.sqlset
            conn.BindingSource4.DataMember = conn.tab
            tortevik.Form3.BindingNavigator1.BindingSource = conn.BindingSource4
            tortevik.Form3.DataGridView1.DataSource = Nothing
            tortevik.Form3.DataGridView1.DataSource = conn.BindingSource4
            tortevik.Form3.ToolStripTextBox1.Text = Me.ComboBox1.Text
            Me.Close()
            Exit Sub
        End If

        ' Name only: rows whose name equals ComboBox2's current text.
        If CheckBox1.Checked = False And CheckBox2.Checked = False And CheckBox3.Checked = True Then
            Dim MySqlDataAdapter3 As New MySqlDataAdapter("select ID AS 流水号,classID AS 学号,name AS 姓名,project AS 项目,time AS 日期,pay AS 已交,spay AS 应交,text AS 备注 from " + conn.tab + " WHERE name = @name order  by ID desc ", conn.MySqlConnection1)
            MySqlDataAdapter3.SelectCommand.Parameters.AddWithValue("@name", Me.ComboBox2.Text)
            conn.sqlset.Tables(conn.tab).Rows.Clear()
            MySqlDataAdapter3.Fill(conn.sqlset, conn.tab)
            tortevik.Form3.DataGridView1.Visible = True
            conn.BindingSource4.DataSource = conn.sqlset
            conn.BindingSource4.DataMember = conn.tab
            tortevik.Form3.BindingNavigator1.BindingSource = conn.BindingSource4
            tortevik.Form3.DataGridView1.DataSource = Nothing
            tortevik.Form3.DataGridView1.DataSource = conn.BindingSource4
            tortevik.Form3.ToolStripTextBox1.Text = Me.ComboBox2.Text
            Me.Close()
            Exit Sub
        End If

        ' All three filters, the case reached when select-all is checked. For example, with
        ' CheckBox4 on, boxes 1 to 3 are all True, so this block runs, and a row must match the
        ' name, the project and fall inside the date range.
        If CheckBox1.Checked = True And CheckBox2.Checked = True And CheckBox3.Checked = True Then
            Dim MySqlDataAdapter3 As New MySqlDataAdapter("select ID AS 流水号,classID AS 学号,name AS 姓名,project AS 项目,time AS 日期,pay AS 已交,spay AS 应交,text AS 备注 from " + conn.tab + " WHERE name = @name AND time >= @time1 AND time <=@time2 AND project = @project AND time <=@time2  order  by ID desc ", conn.MySqlConnection1)
            MySqlDataAdapter3.SelectCommand.Parameters.AddWithValue("@name", Me.ComboBox2.Text)
            MySqlDataAdapter3.SelectCommand.Parameters.AddWithValue("@time1", DateTimePicker1.Text)
            MySqlDataAdapter3.SelectCommand.Parameters.AddWithValue("@time2", DateTimePicker2.Text)
            MySqlDataAdapter3.SelectCommand.Parameters.AddWithValue("@project", Me.ComboBox1.Text)
            conn.sqlset.Tables(conn.tab).Rows.Clear()
            MySqlDataAdapter3.Fill(conn.sqlset, conn.tab)
            tortevik.Form3.DataGridView1.Visible = True
            conn.BindingSource4.DataSource = conn.sqlset
            conn.BindingSource4.DataMember = conn.tab
            tortevik.Form3.BindingNavigator1.BindingSource = conn.BindingSource4
            tortevik.Form3.DataGridView1.DataSource = Nothing
            tortevik.Form3.DataGridView1.DataSource = conn.BindingSource4
            ' The caption lists the range, then the name, then the project.
            tortevik.Form3.ToolStripTextBox1.Text = "查询时间：" + DateTimePicker1.Text + "至" + DateTimePicker2.Text + "  " + ComboBox2.Text + " " + ComboBox1.Text
            Me.Close()
            Exit Sub
        End If

        ' Date range plus name, with the project ignored. For example, CheckBox1 and CheckBox3 on
        ' with CheckBox2 off leads here.
        If CheckBox1.Checked = True And CheckBox2.Checked = False And CheckBox3.Checked = True Then
            Dim MySqlDataAdapter3 As New MySqlDataAdapter("select ID AS 流水号,classID AS 学号,name AS 姓名,project AS 项目,time AS 日期,pay AS 已交,spay AS 应交,text AS 备注 from " + conn.tab + " WHERE name = @name AND time >= @time1 AND time <=@time2  order  by ID desc ", conn.MySqlConnection1)
            MySqlDataAdapter3.SelectCommand.Parameters.AddWithValue("@name", Me.ComboBox2.Text)
            MySqlDataAdapter3.SelectCommand.Parameters.AddWithValue("@time1", DateTimePicker1.Text)
            MySqlDataAdapter3.SelectCommand.Parameters.AddWithValue("@time2", DateTimePicker2.Text)
            conn.sqlset.Tables(conn.tab).Rows.Clear()
            MySqlDataAdapter3.Fill(conn.sqlset, conn.tab)
            tortevik.Form3.DataGridView1.Visible = True
            conn.BindingSource4.DataSource = conn.sqlset
            conn.BindingSource4.DataMember = conn.tab
            tortevik.Form3.BindingNavigator1.BindingSource = conn.BindingSource4
            tortevik.Form3.DataGridView1.DataSource = Nothing
            tortevik.Form3.DataGridView1.DataSource = conn.BindingSource4
            tortevik.Form3.ToolStripTextBox1.Text = "查询时间：" + DateTimePicker1.Text + "至" + DateTimePicker2.Text + "  " + ComboBox2.Text
            Me.Close()
            Exit Sub
        End If


        ' Date range plus project, with the name ignored.
        If CheckBox1.Checked = True And CheckBox2.Checked = True And CheckBox3.Checked = False Then
            Dim MySqlDataAdapter3 As New MySqlDataAdapter("select ID AS 流水号,classID AS 学号,name AS 姓名,project AS 项目,time AS 日期,pay AS 已交,spay AS 应交,text AS 备注 from " + conn.tab + " WHERE  project = @project AND time >= @time1 AND time <=@time2  order  by ID desc ", conn.MySqlConnection1)
            MySqlDataAdapter3.SelectCommand.Parameters.AddWithValue("@project", Me.ComboBox1.Text)
            MySqlDataAdapter3.SelectCommand.Parameters.AddWithValue("@time1", DateTimePicker1.Text)
            MySqlDataAdapter3.SelectCommand.Parameters.AddWithValue("@time2", DateTimePicker2.Text)
            conn.sqlset.Tables(conn.tab).Rows.Clear()
            MySqlDataAdapter3.Fill(conn.sqlset, conn.tab)
            tortevik.Form3.DataGridView1.Visible = True
            conn.BindingSource4.DataSource = conn.sqlset
            conn.BindingSource4.DataMember = conn.tab
            tortevik.Form3.BindingNavigator1.BindingSource = conn.BindingSource4
            tortevik.Form3.DataGridView1.DataSource = Nothing
            tortevik.Form3.DataGridView1.DataSource = conn.BindingSource4
            tortevik.Form3.ToolStripTextBox1.Text = "查询时间：" + DateTimePicker1.Text + "至" + DateTimePicker2.Text + "  " + ComboBox1.Text
            Me.Close()
            Exit Sub
        End If

        ' Name plus project without dates. The caption starts with spaces because it has no date
        ' part.
        If CheckBox1.Checked = False And CheckBox2.Checked = True And CheckBox3.Checked = True Then
            Dim MySqlDataAdapter3 As New MySqlDataAdapter("select ID AS 流水号,classID AS 学号,name AS 姓名,project AS 项目,time AS 日期,pay AS 已交,spay AS 应交,text AS 备注 from " + conn.tab + " WHERE name = @name AND  project = @project  order  by ID desc ", conn.MySqlConnection1)
            MySqlDataAdapter3.SelectCommand.Parameters.AddWithValue("@name", Me.ComboBox2.Text)
            MySqlDataAdapter3.SelectCommand.Parameters.AddWithValue("@project", Me.ComboBox1.Text)
            conn.sqlset.Tables(conn.tab).Rows.Clear()
            MySqlDataAdapter3.Fill(conn.sqlset, conn.tab)
            tortevik.Form3.DataGridView1.Visible = True
            conn.BindingSource4.DataSource = conn.sqlset
            conn.BindingSource4.DataMember = conn.tab
            tortevik.Form3.BindingNavigator1.BindingSource = conn.BindingSource4
            tortevik.Form3.DataGridView1.DataSource = Nothing
            tortevik.Form3.DataGridView1.DataSource = conn.BindingSource4
            tortevik.Form3.ToolStripTextBox1.Text = "  " + ComboBox2.Text + " " + ComboBox1.Text
            Me.Close()
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Closes the dialog without querying, leaving Form3's grid and caption as they were.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub



End Class
