''' <summary>
''' Tools > View Inventory: every Inventory row in a grid, with the row count in its caption.
''' View_Suppliers and View_Reports show other rows in the same window.
''' </summary>
Public Class View_Inventory
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGrid1 As New DataGrid
    Friend WithEvents Button1 As New Button

    Public Sub New()
        MyBase.New()
        DataGrid1.Dock = DockStyle.Fill
        Button1.Dock = DockStyle.Bottom
        Button1.Text = "Close"
        Controls.Add(DataGrid1)
        Controls.Add(Button1)
        ClientSize = New Size(760, 440)
        Text = "View Inventory"
    End Sub

    Private Sub View_Inventory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadRows()
    End Sub

    Protected Overridable Sub LoadRows()
        FillDataGrid("SELECT * FROM Inventory ORDER BY ItemNumber")
    End Sub

    ''' <summary>
    ''' Fills the grid from the query; each value fills the next "?" in it.
    ''' </summary>
    Protected Sub FillDataGrid(ByVal sql As String, ByVal ParamArray values() As String)
        Try
            Dim adapter As New OleDb.OleDbDataAdapter(sql, "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;")
            For Each value As String In values
                adapter.SelectCommand.Parameters.AddWithValue("?", value)
            Next
            Dim ds As New DataSet
            adapter.Fill(ds)
            DataGrid1.DataSource = ds.Tables(0).DefaultView
            DataGrid1.CaptionText = "Row Count = " & ds.Tables(0).Rows.Count
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
