Imports Xunit

Public Class Form1Tests

    <Fact>
    Public Sub ListKeepsTheLastTenEntriesDroppingTheOldest()
        Using f As New tenEcmCsvLogger.Form1
            For i As Integer = 1 To 12
                f.tenLog("entry " & i)
            Next
            ' Twelve entries are logged but only entries 3 to 12 remain, oldest first, so the list
            ' keeps ten.
            Assert.Equal(Enumerable.Range(3, 10).Select(Function(i) "entry " & i), f.ListBox1.Items.Cast(Of String)())
        End Using
    End Sub

End Class
