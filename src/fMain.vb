Imports System.IO


Public Class fMain
    Dim rfFont As Boolean = False
    Dim Kigen As Boolean = False
    ''' <summary>
    ''' Captured once when the form is constructed, so iYear is that moment's year and does not
    ''' change during the session.
    ''' </summary>
    Dim dtNow As DateTime = System.DateTime.Now
    Dim iYear As Integer = dtNow.Year

    Private Sub fMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The tree and reader stay disabled until fMain_Shown has loaded a book and enables them
        ' again at its end, so nothing can be clicked against the placeholder tree. The form itself
        ' is not disabled: Mono's Windows Forms ignores all input to a form enabled again later.
        Spliter.Enabled = False

        ' The screen holding the form is used so the saved window size can be centred on that same
        ' screen.
        Dim scr As Screen = Screen.FromControl(Me)

        'スクリーンサイズの幅
        Dim ww As Integer = scr.Bounds.Width
        'スクリーンサイズの高さ
        Dim wh As Integer = scr.Bounds.Height

        Me.Width = My.Settings.BeforeWidth
        Me.Height = My.Settings.BeforeHeight

        ' Centring uses the saved size, not the current one: on a 1920-pixel-wide screen with
        ' BeforeWidth 1000, Left becomes (1920 - 1000) / 2 = 460.
        Me.Left = (scr.Bounds.Width - My.Settings.BeforeWidth) / 2
        Me.Top = (scr.Bounds.Height - My.Settings.BeforeHeight) / 2

        If My.Settings.chipView = True Then
            cHint.Checked = True
        Else
            cHint.Checked = False
            ' Disposing removes every tooltip for this session; the checkbox only takes effect at
            ' the next start, as cHint_Click tells the user.
            ToolTip1.Dispose()
        End If

        SettingDir()

        ' UIFonts keeps the box from swapping in its own fonts for Japanese text, so the fonts
        ' stored in the RTF are shown.
        cRich.LanguageOption = RichTextBoxLanguageOptions.UIFonts

        ' The placeholder text stands for "no page yet", and cTree_AfterSelect and cBackBtn_Click
        ' test against it, so the first selection has nothing real to go back to.
        rAfterSelect = "ブックはありません"
        rBeforeSelect = "ブックはありません"
        rAfterCursor = 0
        rBeforeCursor = 0

        rBeforeName = "ブックはありません"
        rAfterName = "ブックはありません"

        SetColor()

        Show()

        rfFont = True

    End Sub

    Private Sub SetColor()

        cPanelRich.BackColor = Color.White
        cRich.BackColor = Color.White
        cRich.ForeColor = Color.Black

    End Sub

    ''' <summary>
    ''' Returns the parent's text for the selected node, or "" when nothing is selected or the node
    ''' is top-level.
    ''' </summary>
    Private Function SeleOK() As String

        Dim GroupText As String = ""

        If Not cTree.SelectedNode Is Nothing Then
            If Not cTree.SelectedNode.Parent Is Nothing Then
                GroupText = cTree.SelectedNode.Parent.Text
            Else
                GroupText = ""
            End If
        Else
            GroupText = ""
        End If

        Return GroupText

    End Function

    Private Sub cNodeSeleText_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cNodeSeleText.KeyPress

        If e.KeyChar = Chr(13) Then
            Find()
        End If

    End Sub

    ''' <summary>
    ''' Matching is a case-insensitive substring test, because LCase is applied to both the query
    ''' and each node's text. Nodes are visited in tree order, each match is selected and fFindMs is
    ''' shown, and Cancel stops the walk.
    ''' </summary>
    Private Sub Find()

        If Trim(cNodeSeleText.Text) = "" Then
            MessageBox.Show("検索語句が指定されていません", "項目検索", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim sTrim As String = LCase(Trim(cNodeSeleText.Text))
            Dim node As TreeNode
            Dim rfleg As Boolean = False
            ' Item search sets rNodeEdit to 0, while text search in FindEditSub sets it to 1.
            rNodeEdit = 0
            For Each node In GetAllNodes(cTree.Nodes)
                If LCase(node.Text).IndexOf(sTrim) >= 0 Then
                    cTree.SelectedNode = node
                    cTree.Focus()
                    rfleg = True
                    fFindMs.ShowDialog()
                    If fFindMs.DialogResult = DialogResult.Cancel Then
                        Exit For
                    End If
                End If
            Next node
            ' The dialog is disposed after each search, so every search creates its dialog again.
            fFindMs.Dispose()
            If rfleg = False Then
                MessageBox.Show("「 " & Trim(cNodeSeleText.Text) & " 」を含む項目は見つかりませんでした....(;´･ω･)", "項目検索", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Flattens the tree depth-first with each parent placed before its children. For a root A with
    ''' children B (which holds C) and D, the result is A, B, C, D.
    ''' </summary>
    Friend Function GetAllNodes(ByVal Nodes As TreeNodeCollection) As ArrayList

        Dim thisNode As TreeNode
        Dim arr As New ArrayList

        For Each thisNode In Nodes
            arr.Add(thisNode)
            If (thisNode.GetNodeCount(False) > 0) Then
                arr.AddRange(GetAllNodes(thisNode.Nodes))
            End If
        Next thisNode
        Return arr

    End Function

    Private Sub cNodeFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNodeFind.Click
        Find()
    End Sub

    Private Sub cTree_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles cTree.AfterSelect
        ' The current name, path and cursor become the "before" values first, so the back button
        ' can return to the page being left.
        rBeforeName = rAfterName
        rAfterName = cTree.Nodes(0).Text

        rBeforeSelect = rAfterSelect
        rBeforeCursor = rAfterCursor
        rAfterSelect = cTree.SelectedNode.FullPath
        ' The cursor is read before cRich.Clear, so it is the position in the page being left, not
        ' in the new one.
        rAfterCursor = cRich.SelectionStart
        ' An empty previous path falls back to the placeholder with cursor 0, so going back never
        ' targets an empty path.
        If rBeforeSelect = "" Then
            rBeforeSelect = "ブックはありません"
            rBeforeCursor = 0
        End If
        ' Page files live at book directory plus the node's FullPath plus ".rtf". With the default
        ' "\" separator, node Intro under root Manual maps to rDataDir\Manual\Manual\Intro.rtf.
        Dim strPWAfter As String = rDataDir + "\" + cTree.Nodes(0).Text + "\"
        Dim strPWAfter2 As String = rRunDir + cTree.Nodes(0).Text + "\"

        If (rBeforeSelect <> "") And (rBeforeSelect <> "ブックはありません") Then
            If r作者 = True Then
                If Directory.Exists(strPWAfter) Then
                    Application.DoEvents()
                    If cTree.Nodes(0).Text <> rBeforeName Then
                    End If
                End If
            End If
            If r作者 = False Then
                If cTree.Nodes(0).Text <> "にゃんずプロセッサ取扱説明書" Then
                    If Directory.Exists(strPWAfter) Then
                        Application.DoEvents()
                        If cTree.Nodes(0).Text <> rBeforeName Then
                        End If
                    End If
                End If
            End If
        End If

        ' The box is cleared before loading, so a node whose RTF file does not exist shows an
        ' empty page and not the previous one.
        cRich.Clear()

        If rAfterSelect <> "" Then

            If r作者 = True Then
                If File.Exists(strPWAfter & rAfterSelect & ".rtf") Then
                    cRich.Clear()
                    cRich.LoadFile(strPWAfter & rAfterSelect & ".rtf", RichTextBoxStreamType.RichText)
                End If
            End If
            ' When r作者 is False, the built-in manual book is read from the program directory
            ' (rRunDir) and every other book from rDataDir. When r作者 is True, every book is read
            ' from rDataDir.
            If r作者 = False Then
                If cTree.Nodes(0).Text = "にゃんずプロセッサ取扱説明書" Then
                    If File.Exists(strPWAfter2 & rAfterSelect & ".rtf") Then
                        cRich.Clear()
                        cRich.LoadFile(strPWAfter2 & rAfterSelect & ".rtf", RichTextBoxStreamType.RichText)
                    End If
                Else
                    If File.Exists(strPWAfter & rAfterSelect & ".rtf") Then
                        cRich.Clear()
                        cRich.LoadFile(strPWAfter & rAfterSelect & ".rtf", RichTextBoxStreamType.RichText)
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub cFindBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cFindBtn.Click
        FindEditSub(cFindText.Text)
    End Sub

    Private Sub FindEditSub(ByVal s As String)

        If s = "" Then
            MessageBox.Show("検索語句が指定されていません", "にゃんずビューア", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            rNodeEdit = 1
            Dim rFlag As Boolean = False
            Dim dRes As Integer
            Do

                ' Each pass starts searching just past the current selection, so pressing search
                ' again finds the next hit instead of the same one.
                cRich.SelectionStart = cRich.SelectionStart + cRich.SelectionLength
                cRich.SelectionLength = 0

                dRes = cRich.Find(s, cRich.SelectionStart, -1, RichTextBoxFinds.None)

                If dRes = -1 Then
                    Dim ret As DialogResult
                    ret = MessageBox.Show("見つかりませんでした。次の項目を検索しますか？", "にゃんずビューア", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                    If ret = DialogResult.Yes Then
                        ' Moving to the next visible node fires cTree_AfterSelect, which loads
                        ' that page. DoEvents lets that finish before the search restarts from
                        ' offset 0 of the new page.
                        If Not cTree.SelectedNode Is Nothing AndAlso Not cTree.SelectedNode.NextVisibleNode Is Nothing Then
                            cTree.SelectedNode = cTree.SelectedNode.NextVisibleNode
                            cTree.Focus()
                            Application.DoEvents()
                            cRich.SelectionStart = 0
                            ' Finds0 continues the loop on the new page, while Finds leaves it.
                            ' The loop is left only by the jumps to Finds, reached through No,
                            ' Cancel, or having no next node.
                            GoTo Finds0
                        Else
                            MessageBox.Show("次の項目はありません。", "にゃんずビューア", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            GoTo Finds
                        End If
                    ElseIf ret = DialogResult.No Then
                        GoTo Finds
                    End If
                Else
                    fFindMs.ShowDialog()
                    If fFindMs.DialogResult = DialogResult.Cancel Then
                        GoTo Finds
                    End If
                End If
Finds0:
                cRich.Focus()
            Loop Until rFlag = True
Finds:
            fFindMs.Dispose()
            Me.Activate()
        End If

    End Sub

    ''' <summary>
    ''' Only absolute http, https and mailto links are handed to the shell. Any other link text, and
    ''' any text that does not parse as a URI, only gets a message.
    ''' </summary>
    Private Sub cRich_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles cRich.LinkClicked

        Dim linkUri As Uri = Nothing
        If Uri.TryCreate(e.LinkText, UriKind.Absolute, linkUri) AndAlso _
           (linkUri.Scheme = Uri.UriSchemeHttp OrElse linkUri.Scheme = Uri.UriSchemeHttps OrElse linkUri.Scheme = Uri.UriSchemeMailto) Then
            Process.Start(e.LinkText)
        Else
            MessageBox.Show("正しい書式でURLが書かれていないようです。", "にゃんずビューア", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub cRich_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cRich.SelectionChanged

        ' The control's font is the fallback. With no selection, the caret's own font and colours
        ' replace it, so NowFont and the colours describe the text at the caret.
        NowFont = cRich.Font

        If cRich.SelectionLength = 0 Then
            NowFont = cRich.SelectionFont
            NowForeColor = cRich.SelectionColor
            NowBackColor = cRich.SelectionBackColor
        End If

    End Sub

    Private Sub fMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' Only the top level of the program directory is searched. The ListBox just holds the
        ' paths, and index 0 picks the first file returned; with no files, the form closes before
        ' anything else runs.
        Dim xmls() As String = Directory.GetFiles(rRunDir, "*.xml", IO.SearchOption.TopDirectoryOnly)
        Dim xmlsList As New ListBox
        xmlsList.Items.Clear()
        xmlsList.Items.AddRange(xmls)
        If xmlsList.Items.Count > 0 Then
            xmlsList.SelectedIndex = 0
        Else
            MessageBox.Show("ブックが見つかりません。ビューアは終了します。", "にゃんずビューア", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            Exit Sub
        End If

        ' This first SetFont uses SizeBtn's designer value. Setting SizeBtn.Value from the
        ' settings below raises ValueChanged, which runs SetFont again with the saved size if it
        ' differs.
        SetFont()

        cRich.Visible = True

        cTree.Nodes.Clear()
        DeserializeTreeView(cTree, xmlsList.SelectedItem)
        cTree.SelectedNode = cTree.Nodes(0)
        Dim sk As String = cTree.Nodes(0).Text
        ' Book properties come from <rRunDir><book>\<book>.ini, with the root node's text used as
        ' both the folder and the file name.
        LoadPropaty(rRunDir & sk & "\" & sk & ".ini")
        Me.Text = sk & "（" & rBook.cCopyRight & "）"
        ' When rBook.URLRink is set, automatic URL detection is off, so cRich_LinkClicked cannot
        ' be reached through detected links.
        cRich.DetectUrls = Not rBook.URLRink

        cTree.ExpandAll()
        cTree.Focus()
        cTree.TopNode = cTree.Nodes(0)

        SizeBtn.Value = My.Settings.FontSize
        SizeBtn.Font = New Font("メイリオ", SizeBtn.Value)

        展開()

        Spliter.Enabled = True
        cRich.Focus()

    End Sub

    ''' <summary>
    ''' The tree is hidden while it collapses so the change is not drawn step by step. The root is
    ''' then selected and opened one level, leaving only the first-level items visible after the
    ''' earlier ExpandAll.
    ''' </summary>
    Private Sub 展開()
        If Not cTree.SelectedNode Is Nothing Then
            cTree.Visible = False
            Application.DoEvents()
            cTree.CollapseAll()
            cTree.SelectedNode = cTree.Nodes(0)
            cTree.Focus()
            cTree.SelectedNode.Expand()
            cTree.TopNode = cTree.Nodes(0)

            cTree.Visible = True
        End If
    End Sub

    Private Sub SetFont()

        cTree.Font = New Font("メイリオ", SizeBtn.Value)
        cNodeSeleText.Font = New Font("メイリオ", SizeBtn.Value)
        cFindText.Font = New Font("メイリオ", SizeBtn.Value)
        SizeBtn.Font = New Font("メイリオ", SizeBtn.Value)
        ' DoEvents lets the text boxes resize to the new font before their heights are read. Each
        ' search strip is then made 13 pixels taller than its box.
        Application.DoEvents()

        cTreeFind.Height = cNodeSeleText.Height + 13
        cRichFind.Height = cFindText.Height + 13
    End Sub

    Private Sub cFindText_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cFindText.KeyPress
        If e.KeyChar = Chr(13) Then
            FindEditSub(Trim(cFindText.Text))
        End If
    End Sub

    Private Sub cTree_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cTree.MouseDown
        '右クリックした場所のノードを選択する

        '現在のマウスカーソル位置をCursor.Positionで取得し、
        'TreeView.PointToClientでクライアント座標に変換する
        Dim screenPoint As System.Drawing.Point = cTree.PointToClient(System.Windows.Forms.Cursor.Position)
        '上記で取得した座標にある、ノードを取得する
        Dim selNode As TreeNode = cTree.GetNodeAt(screenPoint)
        ' This runs for every mouse button, so a right-click also selects the node under the
        ' pointer, and that raises cTree_AfterSelect.
        cTree.SelectedNode = selNode
    End Sub

    Private Sub cHelpBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cHelpBtn.Click
        MessageBox.Show("ツールバーに配置された機能の役割を知るにはマウスポインタを合わせてください。表示させたくない場合には、ステータスバーの［ヒントの表示］のチェックを外してください。次回起動時から表示されなくなります。" & vbCrLf & vbCrLf & "にゃんずビューアは常に最前面に表示されます。タグの機能を実行した際やハイパーリンクをクリックした際に、見たい画面が下になって見難い時は、最小化してお使いください。", "操作説明", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub cBackBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cBackBtn.Click
        ' Returns to the page recorded as previous by cTree_AfterSelect and puts the caret back at
        ' the stored offset.
        If Not rBeforeSelect = "" Then
            NodeSelect(rBeforeSelect)
            cRich.SelectionStart = rBeforeCursor
            cRich.Focus()


        End If
    End Sub

    Private Sub fMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

    End Sub

    Private Sub SizeBtn_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SizeBtn.ValueChanged
        SetFont()
    End Sub

    Private Sub fMain_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        ' Restoring the normal state first makes the saved width and height the normal window
        ' bounds, not a maximised or minimised size.
        Me.WindowState = FormWindowState.Normal

        My.Settings.BeforeWidth = Me.Width
        My.Settings.BeforeHeight = Me.Height

        My.Settings.FontSize = CInt(SizeBtn.Value)

        My.Settings.chipView = cHint.Checked

    End Sub

    Private Sub コピー_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles コピー.Click

        ' Copy puts the selection on the clipboard, and it runs only when some text is selected.
        If cRich.SelectionLength > 0 Then
            Dim t As New RichTextBox
            cRich.Copy()
            t.Paste()
            t.Dispose()
        End If

    End Sub

    Private Sub タグの機能を実行_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cタグの機能を実行.Click

        Dim AllText As String = cRich.Text
        Dim CurPoint As Integer = cRich.SelectionStart
        Dim p As Integer = 1
        Dim pre As Integer = 0
        Dim lf As Integer

        ' Counts line feeds before the caret to find its 1-based line. For text "ab\ncd\nef" with
        ' the caret at 4, the feed at 2 is before it (p becomes 2) and the feed at 5 is not, so
        ' the line used is Lines(1) = "cd".
        Do
            lf = AllText.IndexOf(Chr(10), pre)
            If lf < 0 Or lf >= CurPoint Then
                Exit Do
            End If
            pre = lf + 1
            p = p + 1
        Loop

        Dim ce As Integer = Len(rBook.項目の宣言語)
        Dim hl As Integer = Len(rBook.URLの宣言語)
        Dim el As Integer = Len(rBook.EMailの宣言語)

        ' A caret past the last line gives an empty string, and that falls through to the "no
        ' valid tag" message.
        Dim str As String = Trim(If(cRich.Lines.Length < p, "", cRich.Lines(p - 1)))

        ' A tag counts only if its declared keyword is longer than TAG_NAGASA. Item tags are tried
        ' first, then URL tags, then e-mail tags, and the first keyword that begins the line
        ' decides the action.
        If (ce > TAG_NAGASA) Then
            If (Strings.Left(str, ce) = rBook.項目の宣言語) Then
                ' The rest of the line must equal a node's FullPath exactly, root text included.
                ' The tree and reader are hidden while every node is compared.
                Dim nodePath As String = Trim(Strings.Right(str, Len(str) - Len(rBook.項目の宣言語)))
                Dim remnd As TreeNode
                rNodeEdit = 0
                Dim fMnode As TreeNode = cTree.SelectedNode
                cRich.Visible = False
                cTree.Visible = False

                For Each remnd In GetAllNodes(cTree.Nodes)
                    If remnd.FullPath = nodePath Then
                        cTree.SelectedNode = remnd
                        cRich.Visible = True
                        cTree.Visible = True
                        cTree.Focus()
                        Exit Sub
                    End If
                Next

                ' When no node matches, the node selected before the search is selected again, so
                ' the reader returns to the page it showed.
                cTree.SelectedNode = fMnode
                cRich.Visible = True
                cTree.Visible = True
                cTree.Focus()
                MessageBox.Show("指定された項目はありません。", "にゃんずビューア", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If

        If (hl > TAG_NAGASA) Then
            If (Strings.Left(str, hl) = rBook.URLの宣言語) Then
                Dim url As String = Trim(Strings.Right(str, Len(str) - Len(rBook.URLの宣言語)))
                If LCase(Strings.Left(url, 7)) <> LCase("http://") Then
                    If LCase(Strings.Left(url, 8)) <> LCase("https://") Then
                        MessageBox.Show("正しい書式でURLが書かれていないようです。", "にゃんずビューア", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If
                Try
                    Process.Start(url)
                Catch ex As Exception
                    MessageBox.Show("既定のブラウザが開けませんでした。", "にゃんずビューア", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try
                Exit Sub
            End If
        End If

        If (el > TAG_NAGASA) Then
            If (Strings.Left(str, el) = rBook.EMailの宣言語) Then
                Dim EMail As String = Trim(Strings.Right(str, Len(str) - Len(rBook.EMailの宣言語)))
                ' The address needs an "@" after at least one character, so "@host" and "user" are
                ' both rejected before mailto: is started.
                If (EMail.IndexOf("@") <= 0) Then
                    MessageBox.Show("正しい書式でメールアドレスが書かれていないようです。", "にゃんずビューア", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                Try
                    Process.Start("mailto:" & EMail)
                Catch ex As Exception
                    MessageBox.Show("既定のメーラーが開けませんでした。", "にゃんずビューア", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try
                Exit Sub
            End If
        End If

        MessageBox.Show("行頭に有効なタグが書かれていないようです。", "にゃんずビューア", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Exit Sub

    End Sub

    ''' <summary>
    ''' Yes closes the form, and fMain_Closed then saves the new setting. Cancel flips the checkbox
    ''' back so the stored setting stays as it was. No keeps the new state, and it takes effect at
    ''' the next start.
    ''' </summary>
    Private Sub cHint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cHint.Click

        Dim ret As DialogResult
        ret = MessageBox.Show("ヒントの表示設定は次回起動時に反映されます。" & vbCrLf & vbCrLf & _
                              "起動し直すために一旦終了する場合は「はい」をクリックしてください。" & vbCrLf & _
                              "終了しないで閲覧を継続する場合は「いいえ」をクリックしてください。" & vbCrLf & _
                              "この操作を取り消したい場合は「キャンセル」をクリックします。", _
                              "にゃんずビューア", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        If ret = DialogResult.Yes Then
            Close()
        ElseIf ret = DialogResult.Cancel Then
            cHint.Checked = Not cHint.Checked
        End If

    End Sub


End Class
