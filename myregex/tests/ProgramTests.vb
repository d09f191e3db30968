''' <summary>
''' Runs the program's entry point once for each argument list and checks which form it opens. A
''' timer ticking inside the message loop that Application.Run starts records the type of the first
''' open form and closes it, which ends Run and hands control back to the test.
''' </summary>
Public Class ProgramTests
    <Fact>
    Public Sub TheFirstArgumentChoosesTheForm()
        For Each start As KeyValuePair(Of String(), Type) In {
                New KeyValuePair(Of String(), Type)({}, GetType(Form1)),
                New KeyValuePair(Of String(), Type)({"mySqlForm"}, GetType(mySqlForm)),
                New KeyValuePair(Of String(), Type)({"readoledb"}, GetType(readoledb))}
            Dim opened As Type = Nothing
            Using timer As New Timer With {.Interval = 50}
                AddHandler timer.Tick, Sub()
                                           opened = Application.OpenForms(0).GetType()
                                           Application.OpenForms(0).Close()
                                       End Sub
                timer.Start()
                GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, {start.Key})
            End Using
            Assert.Equal(start.Value, opened)
        Next
    End Sub
End Class
