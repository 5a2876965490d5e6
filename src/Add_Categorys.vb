' This form adds, renames and deletes rows of the Categorys table in the Jet database file
' Data.mdb, which sits beside the executable. Each button handler opens its own OLE DB connection
' and runs one parameterized command. It then calls ItemLoad to refill the EditCategory list and
' load_Categorys to put the highest ID into tbIDNum, which the next add counts on from. Picking a
' list entry copies that row's name and date into the text boxes, and update and delete both match
' rows by the name picked in the list. The fields cn, cmd, dr, str and w are shared by the
' handlers and reassigned by each; a failure shows a message box and appends the message with a
' timestamp to ErrorLog.txt.
Imports System.Data.Oledb

Partial Public Class Add_Categorys

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Dim cn As OleDbConnection
    Dim cmd As OleDbCommand
    Dim dr As OleDbDataReader
    ''' <summary>
    ''' Holds the row count returned by the last ExecuteNonQuery and shown in the confirmation box,
    ''' so 0 means no row matched.
    ''' </summary>
    Dim icount As Integer
    Dim str As String
    Public IDCount1 As String
    Dim w As IO.StreamWriter
    Dim r As IO.StreamReader

    ''' <summary>
    ''' Closes the form without saving whatever is still typed in the text boxes.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub btnAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNew.Click
        Try
            tbdate.Text = Format(Now(), "MM/dd/yyyy")

            ' Text plus 1 adds numerically, so a highest ID of 3 gives the new ID 4. This relies on
            ' load_Categorys having filled the box; an empty box throws and is logged.
            Dim NewID As Integer = tbIDNum.Text + 1

            cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;")
            cn.Open()

            ' OLE DB binds the ? placeholders by position and ignores the parameter names, so the
            ' three values must be added in the table's column order: ID, category, date stamp.
            Me.str = "insert into Categorys values(?,?,?)"
            cmd = New OleDbCommand(str, cn)
            cmd.Parameters.AddWithValue("@ID", NewID)
            cmd.Parameters.AddWithValue("@Category", tbCategory.Text)
            cmd.Parameters.AddWithValue("@DateStamp", tbdate.Text)
            icount = cmd.ExecuteNonQuery
            cn.Close()
            MessageBox.Show("Updates Saved " & icount)

            ' Clearing the name box before the reload leaves the form ready for the next new
            ' category.
            tbCategory.Text = ""
            ItemLoad()
            ' This must run after each change, because it resets tbIDNum to the highest ID that the
            ' next Add counts on from.
            load_Categorys()
            tbCategory.Focus()

        Catch ex As Exception
            ' Each handler uses this same block, and every log entry ends with an "End Error" line
            ' so entries can be told apart in the appended file.
            MessageBox.Show(vbCrLf & ex.Message(), "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = IO.File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format(Now(), "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
        End Try
        ' Closing again after the Try covers the path where an exception skipped the Close inside
        ' it; closing an already closed connection does nothing.
        cn.Close()
    End Sub

    ''' <summary>
    ''' The list is filled first and then the highest ID, so tbIDNum is set before the user can
    ''' click Add.
    ''' </summary>
    Private Sub Add_Categorys_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItemLoad()
        load_Categorys()
        tbdate.Text = Format(Now(), "MM/dd/yyyy")
    End Sub

    Public Sub load_Categorys()
        Try
            cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;")
            cn.Open()

            ' MAX(ID) returns one row, so the loop sets tbIDNum exactly once; an empty table gives 0.
            cmd = New OleDbCommand("select MAX(ID) from Categorys", cn)
            dr = cmd.ExecuteReader()

            While dr.Read() = True
                tbIDNum.Text = If(IsDBNull(dr(0)), 0, dr(0))
            End While

        Catch ex As Exception
            MessageBox.Show(vbCrLf & ex.Message(), "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = IO.File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format(Now(), "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
        End Try
        ' dr is a shared field, so this check keeps Close from running on Nothing when the first
        ' call fails before ExecuteReader.
        If Not dr Is Nothing Then dr.Close()
        cn.Close()
    End Sub

    ''' <summary>
    ''' The connection, command and reader declared here are locals that hide the shared fields, so
    ''' this method leaves cn and dr untouched. It adds one list entry per row in ascending name
    ''' order, and a name stored twice appears twice.
    ''' </summary>
    Public Sub ItemLoad()
        Dim statement As String = Nothing
        Dim i As Integer = 0
        Dim s As String = Nothing
        ' Clearing first stops repeated calls from appending the same names again.
        EditCategory.Items.Clear()
        Dim cn As New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Application.StartupPath & "\Data.mdb")
        statement = "SELECT Category FROM Categorys ORDER BY Category Asc"
        Dim cmd As New OleDbCommand(statement, cn)
        Try
            cn.Open()

            Dim dr As OleDbDataReader = cmd.ExecuteReader

            While dr.Read
                ' Only one column is selected, so this loop runs once per row and s ends up
                ' holding that row's name.
                For i = 0 To dr.FieldCount - 1
                    s = dr(i)
                Next
                EditCategory.Items.Add(s)
            End While
        Catch ex As Exception
            MessageBox.Show(vbCrLf & ex.Message(), "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = IO.File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format(Now(), "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
        End Try
        cn.Close()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        Try
            tbdate.Text = Format(Now(), "MM/dd/yyyy")
            ' SelectedItem is Nothing when no entry is picked; If(CategoryName, "") then makes the
            ' WHERE match only rows whose name is empty.
            Dim CategoryName As String = EditCategory.SelectedItem

            cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;")

            cn.Open()

            ' The parameters bind in order: new name, date, then the old name. Because the match
            ' is by name, every row carrying that name is renamed.
            Me.str = "UPDATE Categorys SET Category = ?, DateStamp = ? WHERE Category=?"
            cmd = New OleDbCommand(str, cn)
            cmd.Parameters.AddWithValue("@Category", tbCategory.Text)
            cmd.Parameters.AddWithValue("@DateStamp", tbdate.Text)
            cmd.Parameters.AddWithValue("@OldCategory", If(CategoryName, ""))

            icount = cmd.ExecuteNonQuery
            cn.Close()

            MessageBox.Show("Updates Saved " & icount)

            ItemLoad()
            load_Categorys()

        Catch ex As Exception
            MessageBox.Show(vbCrLf & ex.Message(), "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = IO.File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format(Now(), "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
        End Try
        cn.Close()
    End Sub

    Private Sub tbdelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbdelete.Click
        Dim CategoryName As String = EditCategory.SelectedItem

        Try

            cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;")

            cn.Open()

            ' Every row with the picked name is deleted and IDs are not renumbered. For example,
            ' with IDs 1 to 4, deleting row 4 leaves MAX(ID) at 3, so the next add reuses 4.
            str = "DELETE FROM Categorys WHERE Category =?"

            cmd = New OleDbCommand(str, cn)
            cmd.Parameters.AddWithValue("@Category", If(CategoryName, ""))

            icount = cmd.ExecuteNonQuery
            cn.Close()

            MessageBox.Show("EMP Deleted " & icount)

            tbdate.Text = Format(Now(), "MM/dd/yyyy")
            ' Blanking the list text and name box keeps the deleted name from being sent by a
            ' later Update.
            EditCategory.Text = ""
            tbCategory.Text = ""
            ItemLoad()
            load_Categorys()

        Catch ex As Exception
            MessageBox.Show(vbCrLf & ex.Message(), "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = IO.File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format(Now(), "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
        End Try
        cn.Close()
    End Sub

    ''' <summary>
    ''' Picking an entry loads its row so that Update edits the current name.
    ''' </summary>
    Private Sub EditCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditCategory.SelectedIndexChanged
        Try

            Dim CategoryName As String = EditCategory.SelectedItem

            cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;")

            cn.Open()

            cmd = New OleDbCommand("select * from Categorys WHERE Category =?", cn)
            cmd.Parameters.AddWithValue("@Category", If(CategoryName, ""))

            dr = cmd.ExecuteReader()

            While dr.Read() = True

                ' dr(1) and dr(2) depend on select * returning ID, Category and DateStamp in that
                ' order. If several rows share the name, the last one read fills the boxes.
                tbCategory.Text = dr(1)

                tbdate.Text = dr(2)

            End While
        Catch ex As Exception
            MessageBox.Show(vbCrLf & ex.Message(), "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = IO.File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format(Now(), "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
        End Try
        If Not dr Is Nothing Then dr.Close()
        cn.Close()
    End Sub
End Class
