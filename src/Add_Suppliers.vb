' Maintains the Suppliers table of the Access database Data.mdb in the application folder, through
' Jet OLE DB. On load the form puts the highest supplier ID into tbIDNum1 and fills the
' EditSupplier list with supplier names. Picking a name copies that row into thirteen text boxes.
' Add New inserts the boxes as a new row, while Update and Delete match rows by the selected name.
' Each successful write reloads the highest ID and the name list, then blanks the boxes. Errors
' are shown and appended to Inventory Logs\ErrorLog.txt, and Print sends an image of the form's
' client area to the printer.
Option Strict Off
Option Explicit On

Imports System.Data.oledb
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic


Public Class Add_Suppliers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by every database method: each one assigns a fresh connection here, opens it and
    ''' closes it before returning, so calls must not overlap.
    ''' </summary>
    Dim cn As oledb.oledbconnection
    Dim cmd As OleDbCommand
    ''' <summary>
    ''' Shared reader; the methods that use it close it after their Try block when it was created.
    ''' </summary>
    Dim dr As OleDbDataReader
    ''' <summary>
    ''' Holds the rows-affected count from the last insert, update or delete, which is shown in the
    ''' confirmation message.
    ''' </summary>
    Dim icount As Integer
    Dim str As String

    Public IDCount As String

    ''' <summary>
    ''' Opened in append mode inside each Catch block and closed straight after writing one error
    ''' entry.
    ''' </summary>
    Private w As System.IO.StreamWriter
    Private r As System.IO.StreamReader

    ''' <summary>
    ''' The supplier name that SupplierInfo looks up; it must be set before that method is called.
    ''' </summary>
    Public ItemName As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Add_Suppliers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The highest ID is loaded before the names, because Add New derives the next ID from it.
        load_Supplier()
        ItemLoad()
    End Sub
    Public Sub load_Supplier()
        Try
            cn = New oledbconnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;")
            cn.Open()
            ' MAX(ID) returns exactly one row, so the loop body runs once; an empty table gives 0.
            cmd = New OleDbCommand("select MAX(ID) from Suppliers", cn)
            dr = cmd.ExecuteReader
            Do While dr.Read
                ' Option Strict is Off, so the 0 or the database value is converted implicitly to
                ' the box's text.
                tbIDNum1.Text = If(IsDBNull(dr(0)), 0, dr(0))
            Loop
        Catch ex As Exception
            MessageBox.Show(vbCrLf & ex.Message, "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = IO.File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format(Now, "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
        End Try
        ' dr is still Nothing if the connection or command failed before ExecuteReader ran.
        If Not dr Is Nothing Then dr.Close()
        cn.Close()
    End Sub
    Public Sub ItemLoad()
        Dim query As String = Nothing
        Dim i As Integer = 0
        Dim s As String = Nothing

        ' Cleared first so that each reload after a write replaces the list instead of appending
        ' to it.
        EditSupplier.Items.Clear()

        Dim comm As OleDbCommand
        Dim reader As OleDbDataReader
        Dim connection As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Application.StartupPath & "\Data.mdb")

        query = "SELECT SupplierName FROM Suppliers ORDER BY SupplierName Asc"
        comm = New OleDbCommand(query, connection)
        Try
            connection.Open()
            reader = comm.ExecuteReader
            Do While reader.Read
                ' The query returns a single column, so s ends up holding that row's SupplierName.
                For i = 0 To reader.FieldCount - 1
                    s = reader(i)
                Next
                EditSupplier.Items.Add(s)
            Loop
        Catch ex As Exception
            MessageBox.Show(vbCrLf & ex.Message, "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = IO.File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format(Now, "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
        End Try
        ' Sits outside the Try block, so the connection is closed even when the read failed.
        connection.Close()
    End Sub

    Private Sub btnAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNew.Click
        Try
            ' The new ID is the highest ID plus one. For example, a highest ID of 7 gives ID 8.
            ' The box keeps the highest ID, and it is reloaded from MAX(ID) only when the insert
            ' succeeds.
            Dim NewID As Integer = CDbl(tbIDNum1.Text) + 1
            cn = New oledbconnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;")
            cn.Open()
            ' OleDb binds ? placeholders by position, not by name, so the fourteen AddWithValue
            ' calls must follow the table's column order, with ID first.
            str = "insert into Suppliers values(?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
            cmd = New OleDbCommand(str, cn)
            cmd.Parameters.AddWithValue("@ID", NewID)
            cmd.Parameters.AddWithValue("@SupplierName", Me.tbSupplier.Text)
            cmd.Parameters.AddWithValue("@ContactName", Me.tbContact.Text)
            cmd.Parameters.AddWithValue("@ContactTitle", Me.tbContactTitle.Text)
            cmd.Parameters.AddWithValue("@Address", Me.tbAddress.Text)
            cmd.Parameters.AddWithValue("@City", Me.tbCity.Text)
            cmd.Parameters.AddWithValue("@PostalCode", Me.tbPostal.Text)
            cmd.Parameters.AddWithValue("@StateOrProvince", Me.tbState.Text)
            cmd.Parameters.AddWithValue("@Country", Me.tbCountry.Text)
            cmd.Parameters.AddWithValue("@PhoneNumber", Me.tbPhone.Text)
            cmd.Parameters.AddWithValue("@FaxNumber", Me.tbFax.Text)
            cmd.Parameters.AddWithValue("@PaymentTerms", Me.tbPayment.Text)
            cmd.Parameters.AddWithValue("@EmailAddress", Me.tbEmail.Text)
            cmd.Parameters.AddWithValue("@Notes", Me.tbNotes.Text)
            ' An insert of one row normally reports 1.
            icount = cmd.ExecuteNonQuery
            cn.Close()
            MessageBox.Show("Updates Saved " & icount)
            ' The reloads run only after the insert succeeded. tbIDNum1 then holds the new
            ' maximum, so the next Add New gets the following ID.
            load_Supplier()
            ItemLoad()
            ClearForm()
            tbSupplier.Focus()
        Catch ex As Exception
            MessageBox.Show(vbCrLf & ex.Message, "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = IO.File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format(Now, "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
        End Try
        cn.Close()
    End Sub

    ''' <summary>
    ''' Every row whose SupplierName equals the selected list item receives the box values. If
    ''' nothing is selected, an empty name is matched and the reported count can be 0.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Try
            Dim a As String = Me.EditSupplier.SelectedItem

            cn = New oledbconnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;")
            cn.Open()
            ' Thirteen SET placeholders are followed by the WHERE placeholder, and the parameters
            ' below are added in that same order.
            str = "UPDATE Suppliers SET SupplierName = ?, ContactName = ?, ContactTitle = ?, Address = ?, City = ?, PostalCode = ?, StateOrProvince = ?, Country = ?, PhoneNumber = ?, FaxNumber = ?, PaymentTerms = ?, EmailAddress = ?, Notes = ? WHERE SupplierName=?"
            cmd = New OleDbCommand(str, cn)
            cmd.Parameters.AddWithValue("@SupplierName", Me.tbSupplier.Text)
            cmd.Parameters.AddWithValue("@ContactName", Me.tbContact.Text)
            cmd.Parameters.AddWithValue("@ContactTitle", Me.tbContactTitle.Text)
            cmd.Parameters.AddWithValue("@Address", Me.tbAddress.Text)
            cmd.Parameters.AddWithValue("@City", Me.tbCity.Text)
            cmd.Parameters.AddWithValue("@PostalCode", Me.tbPostal.Text)
            cmd.Parameters.AddWithValue("@StateOrProvince", Me.tbState.Text)
            cmd.Parameters.AddWithValue("@Country", Me.tbCountry.Text)
            cmd.Parameters.AddWithValue("@PhoneNumber", Me.tbPhone.Text)
            cmd.Parameters.AddWithValue("@FaxNumber", Me.tbFax.Text)
            cmd.Parameters.AddWithValue("@PaymentTerms", Me.tbPayment.Text)
            cmd.Parameters.AddWithValue("@EmailAddress", Me.tbEmail.Text)
            cmd.Parameters.AddWithValue("@Notes", Me.tbNotes.Text)
            cmd.Parameters.AddWithValue("@OldSupplierName", If(a, ""))
            ' With duplicate names, every matching row is updated and the count shows how many.
            icount = cmd.ExecuteNonQuery
            cn.Close()
            MessageBox.Show("Updates Saved " & icount)
            load_Supplier()
            ItemLoad()
            ClearForm()
        Catch ex As Exception
            MessageBox.Show(vbCrLf & ex.Message, "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = IO.File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format(Now, "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
        End Try
        cn.Close()
    End Sub
    
    ''' <summary>
    ''' Removes every row whose name equals the selected item and shows how many were removed. With
    ''' no selection, an empty name is bound instead.
    ''' </summary>
    Private Sub tbdelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbdelete.Click
        Try
            Dim a As String = Me.EditSupplier.SelectedItem

            cn = New oledbconnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;")
            cn.Open()
            str = "DELETE FROM Suppliers WHERE SupplierName =?"
            cmd = New OleDbCommand(str, cn)
            cmd.Parameters.AddWithValue("@SupplierName", If(a, ""))
            icount = cmd.ExecuteNonQuery
            cn.Close()
            MessageBox.Show("EMP Deleted " & icount)
            ' Clears the combo box text so the deleted name is no longer shown as the current
            ' choice.
            EditSupplier.Text = ""
            Me.tbSupplier.Text = ""
            Me.tbContact.Text = ""
            Me.tbContactTitle.Text = ""
            Me.tbAddress.Text = ""
            Me.tbFax.Text = ""
            Me.tbPayment.Text = ""
            Me.tbEmail.Text = ""
            Me.tbNotes.Text = ""
            ' Reloads the ID and list so the deleted name disappears and the highest ID reflects
            ' the remaining rows.
            load_Supplier()
            ItemLoad()
            ClearForm()
        Catch ex As Exception
            MessageBox.Show(vbCrLf & ex.Message, "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = IO.File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format(Now, "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
        End Try
        cn.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub

    ''' <summary>
    ''' Fills the boxes from the row matching the picked name, reading by column position. Column 0
    ''' (ID) is skipped and columns 1 to 13 map in the same order as the insert. If several rows
    ''' share the name, the last row read wins.
    ''' </summary>
    Private Sub EditSupplier_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditSupplier.SelectedIndexChanged
        Try
            Dim a As String
            a = Me.EditSupplier.SelectedItem
            cn = New oledbconnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;")
            cn.Open()
            cmd = New OleDbCommand("select * from Suppliers WHERE SupplierName =?", cn)
            cmd.Parameters.AddWithValue("@SupplierName", If(a, ""))
            dr = cmd.ExecuteReader
            Do While dr.Read
                tbSupplier.Text = dr(1)
                tbContact.Text = dr(2)
                tbContactTitle.Text = dr(3)
                tbAddress.Text = dr(4)
                tbCity.Text = dr(5)
                tbPostal.Text = dr(6)
                tbState.Text = dr(7)
                tbCountry.Text = dr(8)
                tbPhone.Text = dr(9)
                tbFax.Text = dr(10)
                tbPayment.Text = dr(11)
                tbEmail.Text = dr(12)
                tbNotes.Text = dr(13)
            Loop
        Catch ex As Exception
            MessageBox.Show(vbCrLf & ex.Message, "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = IO.File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format(Now, "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
        End Try
        If Not dr Is Nothing Then dr.Close()
        cn.Close()
    End Sub

    ''' <summary>
    ''' Public so it can be called once ItemName is set. It fills the boxes with the same column
    ''' mapping as the selection handler, but keys on ItemName instead of the list choice.
    ''' </summary>
    Public Sub SupplierInfo()
        Try
            cn = New oledbconnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;")
            cn.Open()
            cmd = New OleDbCommand("select * from Suppliers WHERE SupplierName =?", cn)
            cmd.Parameters.AddWithValue("@SupplierName", If(ItemName, ""))
            dr = cmd.ExecuteReader
            Do While dr.Read
                tbSupplier.Text = dr(1)
                tbContact.Text = dr(2)
                tbContactTitle.Text = dr(3)
                tbAddress.Text = dr(4)
                tbCity.Text = dr(5)
                tbPostal.Text = dr(6)
                tbState.Text = dr(7)
                tbCountry.Text = dr(8)
                tbPhone.Text = dr(9)
                tbFax.Text = dr(10)
                tbPayment.Text = dr(11)
                tbEmail.Text = dr(12)
                tbNotes.Text = dr(13)
            Loop
        Catch ex As Exception
            MessageBox.Show(vbCrLf & ex.Message, "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = IO.File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format(Now, "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
        End Try
        If Not dr Is Nothing Then dr.Close()
        cn.Close()
    End Sub
#Region "PRINT"

    ''' <summary>
    ''' Win32 block transfer, used here to copy pixels from the form's device context into a
    ''' bitmap's device context.
    ''' </summary>
    Private Declare Auto Function BitBlt Lib "gdi32.dll" _
        (ByVal hdcDest As IntPtr, ByVal nXDest As Integer, _
        ByVal nYDest As Integer, ByVal nWidth As Integer, _
        ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, _
        ByVal nXSrc As Integer, ByVal nYSrc As Integer, _
        ByVal dwRop As Integer) As Boolean
    ''' <summary>
    ''' Raster operation that copies source pixels to the destination unchanged.
    ''' </summary>
    Private Const SRCCOPY As Integer = &HCC0020

    ''' <summary>
    ''' Holds the last captured image of the form; PrintPage draws it, and btnPrint disposes the old
    ''' one before capturing again.
    ''' </summary>
    Private m_PrintBitmap As Bitmap
    Public STName As String

    ''' <summary>
    ''' Copies whatever is currently drawn in the form's client area into a new bitmap of the same
    ''' size. Both device contexts are released before their Graphics objects are disposed, since a
    ''' Graphics cannot be disposed while its HDC is still held.
    ''' </summary>
    Private Function GetFormImage() As Bitmap
        Dim g As Graphics = Me.CreateGraphics
        Dim bmp As New Bitmap(Me.ClientSize.Width, _
            Me.ClientSize.Height, g)
        Dim mg As Graphics = Graphics.FromImage(bmp)
        Dim dc1 As IntPtr = mg.GetHdc
        Dim dc2 As IntPtr = g.GetHdc
        BitBlt(dc1, 0, 0, Me.ClientSize.Width, _
            Me.ClientSize.Height, dc2, 0, 0, SRCCOPY)
        g.ReleaseHdc(dc2)
        mg.ReleaseHdc(dc1)
        g.Dispose()
        mg.Dispose()
        Return bmp
    End Function

    ''' <summary>
    ''' WithEvents lets the PrintPage handler attach automatically whenever a new PrintDocument is
    ''' assigned in btnPrint_Click.
    ''' </summary>
    Private WithEvents m_PrintDocument As System.Drawing.Printing.PrintDocument


    ''' <summary>
    ''' Centres the bitmap inside the margins using integer division. For example, a margin width of
    ''' 1000 and a bitmap width of 600 give an offset of (1000 - 600) \ 2 = 200. A bitmap larger
    ''' than the margins gives a negative offset, so it overflows both edges equally.
    ''' </summary>
    Private Sub m_PrintDocument_PrintPage(ByVal sender As System.Object, _
                                          ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
        Handles m_PrintDocument.PrintPage
        Dim PicX, PicY As Integer
        PicX = e.MarginBounds.X + (e.MarginBounds.Width - _
            m_PrintBitmap.Width) \ 2
        PicY = e.MarginBounds.Y + (e.MarginBounds.Height - _
            m_PrintBitmap.Height) \ 2
        e.Graphics.DrawImage(m_PrintBitmap, PicX, PicY)
        ' The whole form fits on one page, so printing stops after this call.
        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Captures the form, then prints it in landscape on the default printer; Print raises
    ''' PrintPage, which draws m_PrintBitmap. Any error jumps to L0 and is shown in a message box.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        On Error GoTo L0
        If Not m_PrintBitmap Is Nothing Then m_PrintBitmap.Dispose()
        m_PrintBitmap = GetFormImage()
        Me.STName = Me.Text
        m_PrintDocument = New Printing.PrintDocument
        m_PrintDocument.DefaultPageSettings.Landscape = True
        m_PrintDocument.DocumentName = "Jordan's Inventory"
        m_PrintDocument.Print()
        ' Without this exit, a successful print would fall through into the error handler.
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "FATAL ERROR!")
    End Sub

#End Region
    ''' <summary>
    ''' Blanks only the thirteen data boxes. tbIDNum1 keeps the highest ID that Add New needs, and
    ''' the list selection is left unchanged.
    ''' </summary>
    Public Sub ClearForm()
        tbSupplier.Text = ""
        tbContact.Text = ""
        tbContactTitle.Text = ""
        tbAddress.Text = ""
        tbCity.Text = ""
        tbPostal.Text = ""
        tbState.Text = ""
        tbCountry.Text = ""
        tbPhone.Text = ""
        tbFax.Text = ""
        tbPayment.Text = ""
        tbEmail.Text = ""
        tbNotes.Text = ""
    End Sub
End Class
