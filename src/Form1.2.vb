Imports ADODB
Imports XPExplorerBar
Imports System.IO.Path
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

End Class
