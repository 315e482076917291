Imports MySettings = にゃんずプロセッサ.My.MySettings

''' <summary>
''' Each test drives one real viewer window through Viewer.Run over the sample book and checks the
''' tree, the rich text box or the log of modal dialogs; any DialogResult arguments after the steps
''' answer those dialogs in the order they appear.
''' </summary>
Public Class JobTests

    Public Sub New()
        ' Clears saved user settings before each test so window size, text size and hint choice
        ' stored by one test cannot leak into another; tests that run the viewer twice depend on
        ' settings surviving between their own two runs.
        MySettings.Default.Reset()
    End Sub

    <Fact>
    Sub SelectingANodeShowsItsPage()
        Viewer.Run(SampleBook,
            Sub(f)
                ' Under the root the sample book has Intro, Tags and Empty in that order, and
                ' Intro holds Details, as the paths asserted below show.
                Dim root = f.cTree.Nodes(0)
                f.cTree.SelectedNode = root.Nodes(1)
                ' The Tags page opens with its title line and then a [PAGE] tag line, which the
                ' tag tests rely on.
                Assert.StartsWith("Tags" & vbLf & "[PAGE]", f.cRich.Text)
                f.cTree.SelectedNode = root.Nodes(2)
                ' Empty has no text, so the box is cleared instead of keeping the previous page.
                Assert.Equal("", f.cRich.Text)
            End Sub)
    End Sub

    <Fact>
    Sub RightClickSelectsTheNodeUnderThePointer()
        Viewer.Run(SampleBook,
            Sub(f)
                Dim tags = f.cTree.Nodes(0).Nodes(1).Bounds
                ' Puts the real cursor 5 pixels into the Tags label at half its height; the raised
                ' event carries coordinates 0,0, so only the cursor position can make Tags the
                ' node picked.
                Cursor.Position = f.cTree.PointToScreen(New Drawing.Point(tags.X + 5, tags.Y + tags.Height \ 2))
                Raise(f.cTree, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
                Assert.Equal("Guide+Tags", f.cTree.SelectedNode.FullPath)
                Assert.StartsWith("Tags", f.cRich.Text)
            End Sub)
    End Sub

    <Fact>
    Sub BackReturnsToThePageBeforeAtItsCaret()
        Viewer.Run(SampleBook,
            Sub(f)
                Dim root = f.cTree.Nodes(0)
                f.cTree.SelectedNode = root.Nodes(1)
                ' Caret 12 on the Tags page must come back after Back, not just the page itself.
                f.cRich.SelectionStart = 12
                f.cTree.SelectedNode = root.Nodes(0)
                Assert.StartsWith("Intro", f.cRich.Text)
                f.cBackBtn.PerformClick()
                Assert.Equal("Guide+Tags", f.cTree.SelectedNode.FullPath)
                Assert.StartsWith("Tags", f.cRich.Text)
                Assert.Equal(12, f.cRich.SelectionStart)
            End Sub)
    End Sub

    <Fact>
    Sub FindsPagesByAPartOfTheirTitleInAnyCase()
        Dim log = Viewer.Run(SampleBook,
            Sub(f)
                ' The uppercase term still hits Details and Tags, searched in tree order from the
                ' selected root; the two clicks bring up fFindMs three times, answered Cancel, OK
                ' and Cancel in turn.
                f.cNodeSeleText.Text = "TA"
                f.cNodeFind.PerformClick()
                Assert.Equal("Guide+Intro+Details", f.cTree.SelectedNode.FullPath)
                f.cNodeFind.PerformClick()
                Assert.Equal("Guide+Tags", f.cTree.SelectedNode.FullPath)
            End Sub, DialogResult.Cancel, DialogResult.OK, DialogResult.Cancel)
        Assert.Equal({"fFindMs", "fFindMs", "fFindMs"}, log)
    End Sub

    <Fact>
    Sub FindingAPageWithoutAHitOrATermSaysSo()
        Dim log = Viewer.Run(SampleBook,
            Sub(f)
                ' An unmatched term gets a message quoting it, and a blank term counts as none;
                ' either way the selection stays on the root.
                f.cNodeSeleText.Text = "zzz"
                f.cNodeFind.PerformClick()
                f.cNodeSeleText.Text = " "
                f.cNodeFind.PerformClick()
                Assert.Equal("Guide", f.cTree.SelectedNode.FullPath)
            End Sub)
        Assert.Equal({"「 zzz 」を含む項目は見つかりませんでした....(;´･ω･)", "検索語句が指定されていません"}, log)
    End Sub

    <Fact>
    Sub FindingTextGoesOnInTheNextPage()
        Dim log = Viewer.Run(SampleBook,
            Sub(f)
                ' No hit on the root page asks about going on; Yes moves to Intro, where the hit
                ' opens fFindMs, answered Cancel.
                f.cFindText.Text = "read"
                f.cFindBtn.PerformClick()
                Assert.Equal("Guide+Intro", f.cTree.SelectedNode.FullPath)
            End Sub, DialogResult.Yes, DialogResult.Cancel)
        Assert.Equal({"見つかりませんでした。次の項目を検索しますか？", "fFindMs"}, log)
    End Sub

    <Fact>
    Sub FindingTextStopsAtTheLastPageOrWithoutATerm()
        Dim log = Viewer.Run(SampleBook,
            Sub(f)
                ' From Empty, the last page, Yes leads to the no-next-page message, a blank term
                ' gets its own message, and the selection stays put; with no node selected the
                ' search still ends at the no-next-page message.
                f.cTree.SelectedNode = f.cTree.Nodes(0).Nodes(2)
                f.cFindText.Text = "zzz"
                f.cFindBtn.PerformClick()
                f.cFindText.Text = ""
                f.cFindBtn.PerformClick()
                Assert.Equal("Guide+Empty", f.cTree.SelectedNode.FullPath)
                f.cTree.SelectedNode = Nothing
                f.cFindText.Text = "zzz"
                f.cFindBtn.PerformClick()
            End Sub, DialogResult.Yes, DialogResult.OK, DialogResult.OK, DialogResult.Yes)
        Assert.Equal({"見つかりませんでした。次の項目を検索しますか？", "次の項目はありません。", "検索語句が指定されていません",
                      "見つかりませんでした。次の項目を検索しますか？", "次の項目はありません。"}, log)
    End Sub

    <Fact>
    Sub PageTagJumpsToThePageItNames()
        Dim log = Viewer.Run(SampleBook,
            Sub(f)
                f.cTree.SelectedNode = f.cTree.Nodes(0).Nodes(1)
                f.cRich.SelectionStart = f.cRich.GetFirstCharIndexFromLine(1) + 3
                f.cタグの機能を実行.PerformClick()
                Assert.Equal("Guide+Intro+Details", f.cTree.SelectedNode.FullPath)
                Assert.StartsWith("Details", f.cRich.Text)
            End Sub)
        Assert.Empty(log)
    End Sub

    <Fact>
    Sub TagsThatCannotBeFollowedSaySo()
        Dim log = Viewer.Run(SampleBook,
            Sub(f)
                ' Four lines: no tag, a page path that does not exist, a non-web URL, and a mail
                ' tag with no at sign; each gives its own message and the root stays selected, and
                ' the textless Empty page then gives the no-tag message again.
                f.cRich.Text = "no tag" & vbLf & "[PAGE] Guide+None" & vbLf & "[URL] ftp://example.com/" & vbLf & "[MAIL] example.com"
                For line = 0 To 3
                    f.cRich.SelectionStart = f.cRich.GetFirstCharIndexFromLine(line)
                    f.cタグの機能を実行.PerformClick()
                Next
                Assert.Equal("Guide", f.cTree.SelectedNode.FullPath)
                f.cTree.SelectedNode = f.cTree.Nodes(0).Nodes(2)
                f.cタグの機能を実行.PerformClick()
            End Sub)
        Assert.Equal({"行頭に有効なタグが書かれていないようです。", "指定された項目はありません。",
                      "正しい書式でURLが書かれていないようです。", "正しい書式でメールアドレスが書かれていないようです。",
                      "行頭に有効なタグが書かれていないようです。"}, log)
    End Sub

    <Fact>
    Sub LinksAreDetectedAndOnlyWebAndMailLinksOpen()
        Dim log = Viewer.Run(SampleBook,
            Sub(f)
                Assert.True(f.cRich.DetectUrls)
                ' A file link is refused with the URL-format message instead of being opened.
                Raise(f.cRich, "OnLinkClicked", New LinkClickedEventArgs("file:///etc/passwd"))
            End Sub)
        Assert.Equal({"正しい書式でURLが書かれていないようです。"}, log)
    End Sub

    <Fact>
    Sub TheBooksUrlLinkFlagTurnsLinkDetectionOff()
        Dim book = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(IO.Path.Combine(book, "Guide"))
        ' The copy holds just Guide.xml and Guide\Guide.ini, enough for the viewer to load the
        ' book.
        IO.File.Copy(IO.Path.Combine(SampleBook, "Guide.xml"), IO.Path.Combine(book, "Guide.xml"))
        Dim ini = IO.File.ReadAllLines(IO.Path.Combine(SampleBook, "Guide", "Guide.ini"), Text.Encoding.Unicode)
        ' The ini is read and rewritten as UTF-16 to keep its encoding; setting its fourth line to
        ' True makes the viewer start with link detection off.
        ini(3) = "True"
        IO.File.WriteAllLines(IO.Path.Combine(book, "Guide", "Guide.ini"), ini, Text.Encoding.Unicode)
        Viewer.Run(book, Sub(f) Assert.False(f.cRich.DetectUrls))
    End Sub

    <Fact>
    Sub CopyPutsTheSelectionOnTheClipboardOnly()
        Viewer.Run(SampleBook,
            Sub(f)
                ' With nothing selected, copying must leave the clipboard as it was; selecting the
                ' first five characters then copies "Guide".
                Clipboard.SetText("before")
                f.コピー.PerformClick()
                Assert.Equal("before", Clipboard.GetText())
                f.cRich.Select(0, 5)
                f.コピー.PerformClick()
                Assert.Equal("Guide", Clipboard.GetText())
            End Sub)
    End Sub

    <Fact>
    Sub TextSizeChangesTheTreeAndTheSearchBars()
        Viewer.Run(SampleBook,
            Sub(f)
                f.SizeBtn.Value = 14
                For Each c As Control In {f.cTree, f.cNodeSeleText, f.cFindText, f.SizeBtn}
                    Assert.Equal(14, c.Font.Size)
                Next
                ' Each search bar stays 13 pixels taller than its text box, so at size 14 it grows
                ' past 33.
                Assert.Equal(f.cNodeSeleText.Height + 13, f.cTreeFind.Height)
                Assert.Equal(f.cFindText.Height + 13, f.cRichFind.Height)
                Assert.True(f.cTreeFind.Height > 33)
            End Sub)
    End Sub

    <Fact>
    Sub HelpShowsTheUsage()
        ' Help shows exactly one message, the usage text.
        Dim log = Viewer.Run(SampleBook, Sub(f) f.cHelpBtn.PerformClick())
        Assert.Single(log)
        Assert.StartsWith("ツールバーに配置された機能の役割を知るには", log(0))
    End Sub

    <Fact>
    Sub HintChoiceClosesOnYesAndIsUsedAtTheNextStart()
        Dim closed = False
        Viewer.Run(SampleBook,
            Sub(f)
                AddHandler f.FormClosed, Sub() closed = True
                ' Answering Yes to the hint click closes the window and stores chipView as False
                ' for the next start.
                Raise(f.cHint, "OnClick", EventArgs.Empty)
                Assert.True(closed)
            End Sub, DialogResult.Yes)
        Assert.False(MySettings.Default.chipView)
        closed = False
        Viewer.Run(SampleBook,
            Sub(f)
                AddHandler f.FormClosed, Sub() closed = True
                ' At the second start the stored choice leaves the hint unchecked and the size box
                ' without a tooltip.
                Assert.False(f.cHint.Checked)
                Assert.Equal("", f.ToolTip1.GetToolTip(f.SizeBtn))
                ' Cancel keeps the hint off; No then turns it on without closing, and True is
                ' stored.
                Raise(f.cHint, "OnClick", EventArgs.Empty)
                Assert.False(f.cHint.Checked)
                Raise(f.cHint, "OnClick", EventArgs.Empty)
                Assert.True(f.cHint.Checked)
                Assert.False(closed)
            End Sub, DialogResult.Cancel, DialogResult.No)
        Assert.True(MySettings.Default.chipView)
    End Sub

    <Fact>
    Sub SizesAreRememberedForTheNextStart()
        Viewer.Run(SampleBook,
            Sub(f)
                f.Size = New Drawing.Size(700, 500)
                f.SizeBtn.Value = 12
            End Sub)
        Viewer.Run(SampleBook,
            Sub(f)
                ' Window size and text size from the first run come back at the next start, the
                ' tree font included.
                Assert.Equal(New Drawing.Size(700, 500), f.Size)
                Assert.Equal(12, f.SizeBtn.Value)
                Assert.Equal(12, f.cTree.Font.Size)
            End Sub)
    End Sub
End Class
