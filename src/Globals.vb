''' <summary>
''' Program-wide members that Form1 uses.
''' </summary>
Module Globals

    ' Folder for this software's data under the common application data folder, set in Form1_Load
    Public strProgramDataFolder As String

    ' End this software at once
    Public Sub KillApp()

        ' Application.Exit from FormClosing raises FormClosing again; End stops the process here
        End

    End Sub

End Module
