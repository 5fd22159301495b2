' Runs the window that attaches to the running Inventor session and drives the where-used search
' of Find_2d_ref. Loading makes a counting pass without opening drawings, Start makes the full
' scan, and the open button opens a listed drawing by the path kept in its tooltip.
Imports VistaToolbelt.Shell

Public Class Form1
    Public inventorApp As Inventor.Application

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Attaches to an Inventor instance that is already running; with none, this raises during
        ' Load.
        inventorApp = GetObject(, "Inventor.Application")
        Me.Text = "BRADALIN CAD DE 2D WHERE USED FOR >> " & inventorApp.ActiveDocument.DisplayName
        ' Sets icallmax and the progress bar maximum that the later Start pass relies on.
        getdocandref(False)
        PB.Value = 0
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub Start_Click(sender As Object, e As EventArgs) Handles Start.Click
        getdocandref(True)
        gbbusy.ForeColor = Color.Blue
        gbbusy.Text = "NOT BUSY (DONE)"
    End Sub

    Private Sub lb2_Click(sender As Object, e As EventArgs) Handles lb2.Click

    End Sub

    Private Sub open_Click(sender As Object, e As EventArgs) Handles open.Click
        Try
            ' With nothing selected, SelectedItems(0) raises and the click does nothing.
            inventorApp.Documents.Open(ListView1.SelectedItems(0).ToolTipText, True)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs)
        open.Enabled = True
    End Sub

    Private Sub ListView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDoubleClick
        open.Enabled = True
        Try
        Catch ex As Exception
        End Try
    End Sub

    Sub sThumbnailGenerator(ByVal FileName As String)
        Try
            Dim bmp As Bitmap
            Dim bi As System.Windows.Media.ImageSource = ThumbnailGenerator.GenerateThumbnail(FileName)
            bmp = ThumbnailGenerator.BitmapSourceToBitmap(bi)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ListView1_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
        open.Enabled = True
    End Sub
End Class
