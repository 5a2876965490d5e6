Option Strict Off
Option Explicit On
Partial Public Class Select_Report
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub Select_Report_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Defaults to yesterday in month/day/year form. The user may edit the date or clear it.
        tbDate.Text = Format(Now.AddDays(-1), "MM/dd/yyyy")
    End Sub

    Private Sub btnOpenReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenReport.Click
        ' Disabling the button stops a second click from opening another viewer before this form
        ' closes.
        btnOpenReport.Enabled = False
        Dim View_Reports As New View_Reports
        ' The text is passed on as typed, without checking it. The help message says a blank box
        ' means all items.
        View_Reports.SelectDate = tbDate.Text
        View_Reports.Show()
        Me.Close()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub question1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles question1.Click
        ' Explains the expected date format and the blank-for-all option.
        MessageBox.Show("Select the report date you want to view.  Report Date Format=MM/dd/yyyy. Or leave Date Box blank to view all inventory items.", "Garvedex's inventory", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class
