''' <summary>
''' Module that returns the program's fixed version string to callers.
''' </summary>
Module Software_Version

    Const SOFTWARE_VERSION = "1.0.0"

    Function GetSoftwareVersion() As String
        Return SOFTWARE_VERSION
    End Function

End Module
