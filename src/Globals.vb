Public Module Globals
    ''' <summary>The signed-in employee, set by the program that loads the plug-in; saved as mutierer.</summary>
    Public Mitarbeiternr As Integer
End Module
