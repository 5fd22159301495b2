' Stand-in for VistaToolbelt's Shell.ThumbnailGenerator, which no registry serves: it decodes a file's
' image with WPF's own imaging classes. WPF does not run under Mono; nothing calls this there.
Namespace VistaToolbelt.Shell
    Public Class ThumbnailGenerator
        Public Shared Function GenerateThumbnail(FileName As String) As ImageSource
            Return BitmapFrame.Create(New Uri(IO.Path.GetFullPath(FileName)), BitmapCreateOptions.None, BitmapCacheOption.OnLoad)
        End Function

        Public Shared Function BitmapSourceToBitmap(source As ImageSource) As System.Drawing.Bitmap
            Dim encoder As New PngBitmapEncoder
            encoder.Frames.Add(BitmapFrame.Create(CType(source, BitmapSource)))
            Dim stream As New IO.MemoryStream
            encoder.Save(stream)
            Return New System.Drawing.Bitmap(stream)
        End Function
    End Class
End Namespace
