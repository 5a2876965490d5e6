' Edits the company details kept in the CompanyInfo table of Data.mdb in the startup folder. On
' load the form fills its text boxes from the table, then checks a key file; if that check fails,
' saving is disabled and a label is shown. Saving writes every box back with a parameterized
' UPDATE and then reloads the boxes. Printing copies the form's client area into a bitmap with GDI
' BitBlt and prints it centered on one landscape page. Database errors are shown and appended to
' an error log under the startup folder.
Imports System.IO
Imports Scripting
Imports System.Drawing.Printing
Imports System.Math
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging

Public Class Company_Info
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region
    ''' <summary>
    ''' Shared by load_Company and btnUpdate_Click; each call replaces cn and cmd with new objects
    ''' rather than reusing them.
    ''' </summary>
    Dim cn As OleDb.OleDbConnection
    Dim cmd As OleDb.OleDbCommand
    Dim dr As OleDb.OleDbDataReader
    Dim icount As Integer
    Dim str As String
    Public IDCount As String
    Dim w As StreamWriter
    Dim r As StreamReader
    Dim fso As New FileSystemObject
    Public STName As String
    'PrintScreen
    Const SRCCOPY As Int32 = 13369376
    ''' <summary>
    ''' Holds the last captured form image: btnPrint_Click disposes and replaces it, and the
    ''' PrintPage handler draws it.
    ''' </summary>
    Dim m_PrintBitmap As Bitmap
    <DllImport("gdi32.dll", EntryPoint:="BitBlt", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Private Shared Function BitBlt(ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Boolean
    End Function
    Private Sub Company_Info_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Company data is loaded before the key check, so the boxes are filled even when saving
        ' ends up disabled.
        load_Company()
        Call LoadKey()
    End Sub
    Sub load_Company()
        Try
            cn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;")
            cn.Open()
            cmd = New OleDb.OleDbCommand("select * from CompanyInfo", cn)
            dr = cmd.ExecuteReader

            ' Columns are read by ordinal, skipping column 0, so the table's column order must
            ' match 1 to 9. With several rows the last one read fills the boxes; with none, they
            ' keep their text. An empty (null) column gives an empty box.
            Do While dr.Read()
                tbCompanyName.Text = dr.Item(1).ToString()
                tbAddress.Text = dr.Item(2).ToString()
                tbCity.Text = dr.Item(3).ToString()
                tbPostal.Text = dr.Item(4).ToString()
                tbState.Text = dr.Item(5).ToString()
                tbCountry.Text = dr.Item(6).ToString()
                tbPhone.Text = dr.Item(7).ToString()
                tbFax.Text = dr.Item(8).ToString()
                tbNotes.Text = dr.Item(9).ToString()

            Loop
        Catch ex As Exception
            MessageBox.Show(vbCrLf & ex.Message, "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' AppendText creates ErrorLog.txt if it is absent, but the Inventory Logs folder must
            ' already exist under the startup path.
            w = File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format(Now, "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
        End Try
        ' dr is checked because a failure in Open or ExecuteReader on the first load leaves it
        ' unset.
        If Not dr Is Nothing Then dr.Close()
        cn.Close()

    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Try
            cn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;")
            cn.Open()
            ' The UPDATE has no WHERE clause, so every row in CompanyInfo receives the same
            ' values. OleDb binds the ? markers by position, not by name, so the AddWithValue
            ' calls must stay in this column order.
            str = "UPDATE CompanyInfo SET CompanyName = ?, Address = ?, City = ?, PostalCode = ?, StateOrProvince = ?, Country = ?, PhoneNumber = ?, FaxNumber = ?, Notes = ?"

            cmd = New OleDb.OleDbCommand(str, cn)
            cmd.Parameters.AddWithValue("@CompanyName", tbCompanyName.Text)
            cmd.Parameters.AddWithValue("@Address", tbAddress.Text)
            cmd.Parameters.AddWithValue("@City", tbCity.Text)
            cmd.Parameters.AddWithValue("@PostalCode", tbPostal.Text)
            cmd.Parameters.AddWithValue("@StateOrProvince", tbState.Text)
            cmd.Parameters.AddWithValue("@Country", tbCountry.Text)
            cmd.Parameters.AddWithValue("@PhoneNumber", tbPhone.Text)
            cmd.Parameters.AddWithValue("@FaxNumber", tbFax.Text)
            cmd.Parameters.AddWithValue("@Notes", tbNotes.Text)
            ' ExecuteNonQuery returns the number of rows changed, which the message shows; with an
            ' empty table it is 0 and nothing is stored.
            icount = cmd.ExecuteNonQuery
            cn.Close()
            MessageBox.Show("Updates Saved " & icount)
            ' Reloading rereads the table, so the boxes show what was actually stored.
            load_Company()

        Catch ex As Exception

            MessageBox.Show(vbCrLf & ex.Message, "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format(Now, "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
        End Try
        cn.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    Public Sub LoadKey()
        If fso.FileExists(Application.StartupPath & "\Data64.dat") = True Then
            'Open the key code file
            On Error Resume Next
            Dim txtsr As StreamReader
            Dim txt As String
            txtsr = New StreamReader(Application.StartupPath & "\Data64.dat")
            txt = txtsr.ReadLine
            txtsr.Close()
            'if the key code is correct then
            If txt = "92kfx-rzpyg-zkhwm-d3uvm-gx2dce" Then
                Exit Sub

            Else

                MsgBox("Invalid Key Code")
                Call SetTry()
                Exit Sub

            End If
        Else
            Call SetTry()
        End If
    End Sub

    ''' <summary>
    ''' Called when the key file is missing or its first line does not match; only saving is
    ''' blocked, while printing and closing still work.
    ''' </summary>
    Public Sub SetTry()
        btnUpdate.Enabled = False

        Me.Label2.Visible = True
    End Sub
    Private Function GetFormImage() As Bitmap
        ' Create the Graphics used to capture the Form's image.
        Dim g As Graphics = Me.CreateGraphics

        ' Determine the size of the Form and create the Bitmap.
        Dim FormImage As New Bitmap(Me.ClientSize.Width, Me.ClientSize.Height, g)

        ' Create the Graphics used to draw the Bitmap.
        Dim ImageGraphic As Graphics = Graphics.FromImage(FormImage)

        ' Get the Hdc's of the Graphics objects.
        Dim ImageDC As IntPtr = ImageGraphic.GetHdc
        ' Both device contexts must be released before their Graphics objects are disposed, which
        ' is the order the steps below follow.
        Dim FormDC As IntPtr = g.GetHdc

        ' Draw the Form on the Bitmap.
        BitBlt(ImageDC, 0, 0, Me.ClientSize.Width, Me.ClientSize.Height, FormDC, 0, 0, SRCCOPY)

        ' Release the Hdc's of the Graphics.
        g.ReleaseHdc(FormDC)
        ImageGraphic.ReleaseHdc(ImageDC)
        g.Dispose()
        ImageGraphic.Dispose()

        Return FormImage
    End Function
    Private Sub m_PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage

        ' Draw the picture centered in the margins.
        Dim X, Y As Integer
        ' Integer division centers the image: with margins starting at X=100 and 900 wide, a
        ' bitmap 500 wide gives 100 + 400 \ 2 = 300. A bitmap wider than the margins gives a start
        ' left of the margin.
        X = e.MarginBounds.X + (e.MarginBounds.Width - m_PrintBitmap.Width) \ 2
        Y = e.MarginBounds.Y + (e.MarginBounds.Height - m_PrintBitmap.Height) \ 2
        e.Graphics.DrawImage(m_PrintBitmap, X, Y)

        ' The whole image fits on one page, so printing stops after this page.
        e.HasMorePages = False
    End Sub
    ''' <summary>
    ''' Declared WithEvents, so each new PrintDocument assigned in btnPrint_Click is hooked to the
    ''' PrintPage handler above.
    ''' </summary>
    Private WithEvents m_PrintDocument As PrintDocument
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Any error in capture or printing jumps to L0 and is shown as a message; it is not
        ' written to the error log.
        On Error GoTo L0
        ' The previous capture is disposed before a new one replaces it.
        If Not m_PrintBitmap Is Nothing Then m_PrintBitmap.Dispose()
        ' The capture happens before printing starts, so the bitmap holds the form as it looked
        ' when the button was clicked.
        m_PrintBitmap = GetFormImage()

        STName = Me.Text

        m_PrintDocument = New PrintDocument()
        m_PrintDocument.DefaultPageSettings.Landscape = True
        m_PrintDocument.DocumentName = "Garvedex's Inventory"
        m_PrintDocument.Print()
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "FATAL ERROR!")
    End Sub
End Class
