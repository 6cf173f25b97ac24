' Stand-in for Visual Basic's GetObject, which on this machine always fails (there is no table of
' running programs). Being a module in the global namespace, it is the GetObject that src/ binds to.
' CATIA runs when the environment variable CATIA_DOCUMENT names its document; the running object is
' then the class found by its ProgId.
Public Module RunningObjects

    Public Function GetObject(Optional PathName As String = Nothing, Optional [Class] As String = Nothing) As Object
        If Environment.GetEnvironmentVariable("CATIA_DOCUMENT") = "" Then Throw New Exception("Cannot create ActiveX component.")
        Return CreateObject([Class])
    End Function

End Module
