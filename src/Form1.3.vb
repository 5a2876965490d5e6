Imports System.Data.OleDb
Imports System.Net.Mail
Imports FreeSMTP
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Web.Services
Imports FTP_NET

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

#End Region

End Class
