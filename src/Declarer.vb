Public Module Declarer
    ''' <summary>The folder the program started from.</summary>
    Public startPath As String = Application.StartupPath
    ''' <summary>Empty for the trial, "SG" for a single license, anything else for a team license; only VerifyKey sets it.</summary>
    Public licenseType As String = String.Empty
    ''' <summary>Whole days since the program's first start on this machine.</summary>
    Public used_days As Integer
End Module
