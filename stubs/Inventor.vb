' Stand-in for Autodesk Inventor's API (namespace Inventor), with only the members IVFIND2D calls.
' Inventor is a CAD system and is not rebuilt: this running "Inventor" has open the document named
' by the setting INVENTOR_DOCUMENT, and its active project's workspace is the folder INVENTOR_WORKSPACE.
Namespace Inventor
    <ProgId("Inventor.Application")>
    Public Class Application
        Public ActiveDocument As New Document(Environment.GetEnvironmentVariable("INVENTOR_DOCUMENT"))
        Public DesignProjectManager As New DesignProjectManager
        Public Documents As New Documents(Me)
    End Class

    Public Class Document
        Public FullFileName As String

        Public Sub New(FullFileName As String)
            Me.FullFileName = FullFileName
        End Sub

        Public ReadOnly Property DisplayName As String
            Get
                Return IO.Path.GetFileName(FullFileName)
            End Get
        End Property
    End Class

    Public Class Documents
        Private ReadOnly application As Application

        Public Sub New(application As Application)
            Me.application = application
        End Sub

        ' No Inventor window opens here, so the opened file is named on standard output.
        Public Function Open(FullFileName As String, OpenVisible As Boolean) As Document
            application.ActiveDocument = New Document(FullFileName)
            Console.WriteLine("Inventor opened " & FullFileName)
            Return application.ActiveDocument
        End Function
    End Class

    Public Class DesignProjectManager
        Public ActiveDesignProject As New DesignProject With {.WorkspacePath = Environment.GetEnvironmentVariable("INVENTOR_WORKSPACE")}
    End Class

    Public Class DesignProject
        Public WorkspacePath As String
    End Class
End Namespace
