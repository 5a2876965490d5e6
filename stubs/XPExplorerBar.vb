' Stand-in for the XPExplorerBar task pane control library: a pane that holds captioned groups
' (Expando), each holding its controls, and TaskItem, a clickable item with text and image.
Imports System.ComponentModel

Namespace Global.XPExplorerBar

    Public Class TaskPane
        Inherits Panel
        Implements ISupportInitialize

        Public Sub New()
            BackColor = Color.FromArgb(123, 162, 231)
        End Sub

        Public ReadOnly Property Expandos As ControlCollection
            Get
                Return Controls
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class Expando
        Inherits Panel
        Implements ISupportInitialize

        Public Sub New()
            BackColor = Color.FromArgb(214, 223, 247)
        End Sub

        Public Property ExpandedHeight As Integer

        Public ReadOnly Property Items As ControlCollection
            Get
                Return Controls
            End Get
        End Property

        ''' <summary>The caption is drawn on a band across the top, above the items.</summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.FillRectangle(Brushes.RoyalBlue, 0, 0, Width, 20)
            Using captionFont As New Font(Font, FontStyle.Bold)
                e.Graphics.DrawString(Text, captionFont, Brushes.White, 6, 4)
            End Using
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class TaskItem
        Inherits Button

        Public Sub New()
            AutoSize = True
            FlatStyle = FlatStyle.Flat
            FlatAppearance.BorderSize = 0
            ImageAlign = ContentAlignment.MiddleLeft
            TextImageRelation = TextImageRelation.ImageBeforeText
            ForeColor = Color.Navy
            Cursor = Cursors.Hand
        End Sub
    End Class

End Namespace
