' Holds the viewer's shared state: display settings, run and data directories, recent node
' selections and the BOOK property record. LoadPropaty fills rBook from a text file, one value per
' line. NodeSelect selects a node in fMain's tree by its full path. DeserializeTreeView builds
' that tree from XML. SettingDir should run before paths are built from rRunDir, because it is
' what adds the trailing backslash.
Imports Microsoft.VisualBasic.FileSystem

Module Module1
    ' フォント関連
    Public NowFont As Drawing.Font
    ' 文字色
    Public NowForeColor As Drawing.Color
    ' 背景色
    Public NowBackColor As Drawing.Color
    '初回起動時に動かすものがある場合 １
    Public rStartFlag As Integer = 0

    ''' <summary>
    ''' Taken from the current directory when the module's fields are first initialised, so a later
    ''' change of working directory does not update it.
    ''' </summary>
    Public rRunDir As String = CurDir()

    Public Const TAG_NAGASA As Integer = 2
    Public Const APPNAME As String = "にゃんずビューア"
    Public Const BUILD As String = ""
    Public Const COPYRIGHT As String = "Copyright© 2015 Valrira All Rights Reserved."

    Public rTempStrings As String ' 一時格納
    Public rAfterSelect As String 	' 直近のノードを記憶
    Public rBeforeSelect As String	' 直前のノードを記憶
    Public rAfterCursor As Integer
    Public rBeforeCursor As Integer
    Public rAfterName As String	' 直近のノード名称を記憶
    Public rBeforeName As String	' 直前のノード名称を記憶
    Public rTmpFlag As Integer = 0
    ''' <summary>
    ''' Reads only the user-level "temp" variable, so this is Nothing when that variable is not set
    ''' for the user.
    ''' </summary>
    Public rTempDir As String = System.Environment.GetEnvironmentVariable("temp", System.EnvironmentVariableTarget.User)

    Public rNodeEdit As Integer
    Public rLeft As Single
    Public rTop As Single
    Public rDataDir As String = ""
    Public r作者 As Boolean = False

    ''' <summary>
    ''' The field order is the line order LoadPropaty reads, so adding, removing or moving a field
    ''' changes the file format.
    ''' </summary>
    Public Structure BOOK
        Public StartDate As Date '日付
        Public cCopyRight As String 'コピーライト
        Public Node As Boolean '項目
        Public URLRink As Boolean 'URLリンク
        Public Flag予約2 As Boolean '使わないFlag
        Public Flag予約3 As Boolean '使わないFlag
        Public Flag予約4 As Boolean '使わないFlag
        Public Int予約1 As Integer '使わないInt
        Public Int予約2 As Integer '使わないInt
        Public Int予約3 As Integer '使わないInt
        Public Int予約4 As Integer '使わないInt
        Public Int予約5 As Integer '使わないInt
        Public Int予約6 As Integer '使わないInt
        Public Int予約7 As Integer '使わないInt
        Public Int予約8 As Integer '使わないInt
        Public 項目の宣言語 As String
        Public EMailの宣言語 As String
        Public URLの宣言語 As String
        Public System予約宣言語 As String
        Public System予約5 As String
        Public System予約6 As String
        Public System予約7 As String
        Public System予約8 As String
    End Structure

    Public rBook As BOOK

    Public Sub SettingDir()
        ' Copied before the backslash is appended, so "C:\App" leaves rDataDir as "C:\App" and
        ' rRunDir as "C:\App\".
        rDataDir = rRunDir
        If Microsoft.VisualBasic.Right(rRunDir, 1) <> "\" Then
            rRunDir = rRunDir & "\"
        End If
    End Sub

    Public Function LoadPropaty(path As String) As Boolean

        ' Any failure, such as a missing file or a line CDate, CBool or CInt cannot convert, jumps
        ' to L1 and makes the function return False. Fields assigned before the failure keep their
        ' new values.
        On Error GoTo L1

        ' The "UNICODE" encoding name selects UTF-16 little-endian.
        Dim sr As New System.IO.StreamReader(path, System.Text.Encoding.GetEncoding("UNICODE"))
        rBook.StartDate = CDate(sr.ReadLine)
        rBook.cCopyRight = sr.ReadLine
        rBook.Node = CBool(sr.ReadLine)
        rBook.URLRink = CBool(sr.ReadLine)
        rBook.Flag予約2 = CBool(sr.ReadLine)
        rBook.Flag予約3 = CBool(sr.ReadLine)
        rBook.Flag予約4 = CBool(sr.ReadLine)
        rBook.Int予約1 = CInt(sr.ReadLine)
        rBook.Int予約2 = CInt(sr.ReadLine)
        rBook.Int予約3 = CInt(sr.ReadLine)
        rBook.Int予約4 = CInt(sr.ReadLine)
        rBook.Int予約5 = CInt(sr.ReadLine)
        rBook.Int予約6 = CInt(sr.ReadLine)
        rBook.Int予約7 = CInt(sr.ReadLine)
        rBook.Int予約8 = CInt(sr.ReadLine)
        rBook.項目の宣言語 = sr.ReadLine
        rBook.EMailの宣言語 = sr.ReadLine
        rBook.URLの宣言語 = sr.ReadLine
        rBook.System予約宣言語 = sr.ReadLine
        rBook.System予約5 = sr.ReadLine
        rBook.System予約6 = sr.ReadLine
        rBook.System予約7 = sr.ReadLine
        rBook.System予約8 = sr.ReadLine

        LoadPropaty = True

        sr.Close()
        Exit Function
L0:
        ' Lets sr.Close fail quietly, for example when the reader was never created because the
        ' file could not be opened.
        On Error Resume Next
        LoadPropaty = False
        sr.Close()
        Exit Function
L1:
        ' Resume clears the active error before L0 runs, so L0's own On Error Resume Next takes
        ' effect.
        Resume L0

    End Function

    Public Sub NodeSelect(se As String)
        ' An empty path does nothing and shows no message.
        If se <> "" Then
            Dim bool As Boolean = False
            ' Reset even when no node matches.
            rNodeEdit = 0
            For Each node As TreeNode In fMain.GetAllNodes(fMain.cTree.Nodes)
                ' Paths use the tree's PathSeparator. If several nodes share a path, the first one
                ' in GetAllNodes order is selected.
                If node.FullPath = se Then
                    fMain.cTree.SelectedNode = node
                    fMain.cTree.Focus()
                    bool = True
                    Exit For
                End If
            Next

            If bool = False Then
                MessageBox.Show("指定された項目は見つかりませんでした", APPNAME, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads a book's tree: the root element holds nested &lt;node text="title"&gt; elements.
    ''' </summary>
    Public Sub DeserializeTreeView(ByVal treeView As TreeView, ByVal fileName As String)
        Dim doc As New System.Xml.XmlDocument
        doc.Load(fileName)
        ' New nodes are appended to the existing ones without clearing the tree. The root
        ' element's own name and attributes are ignored.
        AddXmlNodes(treeView.Nodes, doc.DocumentElement)
    End Sub

    Private Sub AddXmlNodes(ByVal nodes As TreeNodeCollection, ByVal parent As System.Xml.XmlNode)
        ' Only direct child elements named "node" are read. The recursion passes each new
        ' TreeNode's children collection down, so the XML nesting becomes the tree nesting.
        For Each x As System.Xml.XmlElement In parent.SelectNodes("node")
            AddXmlNodes(nodes.Add(x.GetAttribute("text")).Nodes, x)
        Next
    End Sub
End Module
