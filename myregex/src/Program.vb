''' <summary>
''' Starts the form named by the first command-line argument, mySqlForm or readoledb, otherwise
''' Form1.
''' </summary>
Module Program
    Sub Main(ByVal args As String())
        Select Case If(args.Length > 0, args(0), "")
            Case "mySqlForm" : Application.Run(New mySqlForm)
            Case "readoledb" : Application.Run(New readoledb)
            Case Else : Application.Run(New Form1)
        End Select
    End Sub
End Module
