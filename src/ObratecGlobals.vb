''' <summary>
''' Settings of the running program that every window reads.
''' </summary>
Public Module ObratecGlobals
    Public appname As String = "obratec"
    Public showQuickHelps As Boolean = True
    Public billShowPreview As Boolean = True
End Module
