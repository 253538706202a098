''' <summary>Does the part of the program that loads the plug-in: signs in an employee and opens the window.</summary>
Module Program
    Sub Main()
        Mitarbeiternr = 1
        Application.Run(New FrmDocmSettings)
    End Sub
End Module
