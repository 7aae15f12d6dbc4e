Module ModuleConfig
    Public Const ApplicationTitle As String = "WBSenderPro"

    ''' <summary>
    ''' True when a sheet is set as the default database; otherwise says so and returns False.
    ''' </summary>
    Public Function isDbFileFound() As Boolean
        If My.Settings.isDbSetupped Then
            Return True
        End If
        MessageBox.Show("Sorry!" & Environment.NewLine & "Default database not found. Please set a Google Sheet as the default database.", ApplicationTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return False
    End Function

    Public Sub restartApplication()
        Application.Restart()
    End Sub
End Module
