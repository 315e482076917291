''' <summary>
''' Checks startup through Viewer.Run: the sample book opens with its top node selected and expanded
''' and no dialog, while an empty folder yields one logged message and no shown window.
''' </summary>
Public Class StartTests

    <Fact>
    Sub OpensTheBookInItsFolder()
        Dim log = Viewer.Run(SampleBook,
            Sub(f)
                Assert.Equal("Guide（Copyright 2026 Sample Author）", f.Text)
                Assert.Equal("Guide", f.cTree.SelectedNode.FullPath)
                Assert.True(f.cTree.Nodes(0).IsExpanded)
                Assert.False(f.cTree.Nodes(0).Nodes(0).IsExpanded)
                Assert.StartsWith("Guide" & vbLf & "This sample book", f.cRich.Text)
            End Sub)
        Assert.Empty(log)
    End Sub

    <Fact>
    Sub ClosesWithAMessageWhenTheFolderHasNoBook()
        ' A new, randomly named temp folder is certain to hold no book.
        Dim empty = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        Dim shown = False
        Dim log = Viewer.Run(empty, Sub(f) shown = True)
        Assert.Equal({"ブックが見つかりません。ビューアは終了します。"}, log)
        ' The steps never ran, so the main window was never shown.
        Assert.False(shown)
    End Sub
End Class
