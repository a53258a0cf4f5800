Public Class Form1Tests

    <Fact>
    Public Sub StartShowsTitleAndModArchive()
        Using game As New TestGame("flatout2.exe", "fo2a.bfs", "mod.bfs")
            Dim form As Form1 = game.Start()
            Assert.Equal("FO2MM v1.0.0.0", form.Text)
            Assert.Equal({"mod.bfs"}, form.CheckedListBox1.Items.Cast(Of String)())
        End Using
    End Sub

End Class
