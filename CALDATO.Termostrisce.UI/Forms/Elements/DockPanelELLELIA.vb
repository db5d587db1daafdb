' Paints a background image stretched over the whole panel, then a logo near the bottom-right
' corner, then passes the paint arguments to the base panel.
Imports CALDATO.Termostrisce.Services
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Xml.Serialization
Imports System.Data.SQLite

Namespace Forms.Elements

    Public Class DockPanelELLELIA
        Inherits ECTemplate.ECDockPanel

        Protected Overrides Sub OnPaint(e As PaintEventArgs)

            Dim rect As Rectangle = New Rectangle(New Point(0, 0), New Size(Width, Height))

            e.Graphics.DrawImage(My.Resources.SBBackground, rect)

            Dim img As Image = My.Resources.ElleliaLogo

            ' Keeps a 20-pixel margin from the right and bottom edges; e.g. a 100x40 logo on a
            ' 500x300 panel starts at (380, 240).
            Dim logorect As Rectangle = New Rectangle(New Point(Width - (img.Width + 20), Height - (img.Height + 20)), New Size(img.Width, img.Height))

            e.Graphics.DrawImage(img, logorect)

            MyBase.InvokePaint(e)
        End Sub

    End Class

End Namespace
