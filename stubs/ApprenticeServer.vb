' Stand-in for Inventor's Apprentice server, part of the Inventor CAD system, which is not rebuilt.
' A stand-in drawing (.idw) is a plain text file that holds the full path of one referenced file a line.
Namespace Inventor
    Public Class ApprenticeServerComponent
        ' A file that cannot be read fails with the exception of the read.
        Public Function Open(FullFileName As String) As ApprenticeServerDrawingDocument
            Dim document As New ApprenticeServerDrawingDocument
            For Each line As String In IO.File.ReadAllLines(FullFileName)
                If line <> "" Then document.ReferencedFileDescriptors.Add(New ReferencedFileDescriptor With {.FullFileName = line})
            Next
            Return document
        End Function
    End Class

    Public Class ApprenticeServerDrawingDocument
        Public ReadOnly ReferencedFileDescriptors As New List(Of ReferencedFileDescriptor)

        ' Open reads the file whole, so nothing stays open to close.
        Public Sub Close()
        End Sub
    End Class

    Public Class ReferencedFileDescriptor
        Public FullFileName As String
    End Class
End Namespace
