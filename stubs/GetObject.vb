' Stand-in for Visual Basic's GetObject, which under Mono's run-time fails with "Cannot create ActiveX
' component" when the path is left out. There is no COM here: the class is found by its ProgId.
Public Module ComObjects
    Public Function GetObject(Optional PathName As String = Nothing, Optional [Class] As String = Nothing) As Object
        Return CreateObject([Class])
    End Function
End Module
