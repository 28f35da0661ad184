''' <summary>
''' Starts the program with the SQL Server connection string and the faculty code, in that order,
''' from the command line.
''' </summary>
Module Inicio
    <STAThread>
    Sub Main(args As String())
        Application.Run(New FGenerar(args(0), args(1)))
    End Sub
End Module
