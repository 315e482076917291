<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TreeNode23 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("ブックはありません")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMain))
        Me.Spliter = New System.Windows.Forms.SplitContainer
        Me.TreePanel = New System.Windows.Forms.Panel
        Me.cTree = New System.Windows.Forms.TreeView
        Me.cTreeFind = New System.Windows.Forms.Panel
        Me.SizeBtn = New System.Windows.Forms.NumericUpDown
        Me.cNodeSeleText = New System.Windows.Forms.TextBox
        Me.cBackBtn = New System.Windows.Forms.Button
        Me.cNodeFind = New System.Windows.Forms.Button
        Me.cPanelRich = New System.Windows.Forms.Panel
        Me.cRich = New System.Windows.Forms.RichTextBox
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.コピー = New System.Windows.Forms.ToolStripMenuItem
        Me.cタグの機能を実行 = New System.Windows.Forms.ToolStripMenuItem
        Me.cRichFind = New System.Windows.Forms.Panel
        Me.cHelpBtn = New System.Windows.Forms.Button
        Me.cFindText = New System.Windows.Forms.TextBox
        Me.cFindBtn = New System.Windows.Forms.Button
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cHint = New System.Windows.Forms.CheckBox
        CType(Me.Spliter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Spliter.Panel1.SuspendLayout()
        Me.Spliter.Panel2.SuspendLayout()
        Me.Spliter.SuspendLayout()
        Me.TreePanel.SuspendLayout()
        Me.cTreeFind.SuspendLayout()
        CType(Me.SizeBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cPanelRich.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.cRichFind.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Spliter
        '
        Me.Spliter.BackColor = System.Drawing.Color.LightGray
        Me.Spliter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Spliter.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.Spliter.Location = New System.Drawing.Point(0, 0)
        Me.Spliter.Margin = New System.Windows.Forms.Padding(0)
        Me.Spliter.Name = "Spliter"
        '
        'Spliter.Panel1
        '
        Me.Spliter.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Spliter.Panel1.Controls.Add(Me.TreePanel)
        Me.Spliter.Panel1.Controls.Add(Me.cTreeFind)
        '
        'Spliter.Panel2
        '
        Me.Spliter.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Spliter.Panel2.Controls.Add(Me.cPanelRich)
        Me.Spliter.Panel2.Controls.Add(Me.cRichFind)
        Me.Spliter.Size = New System.Drawing.Size(767, 535)
        Me.Spliter.SplitterDistance = 306
        Me.Spliter.SplitterWidth = 6
        Me.Spliter.TabIndex = 3
        '
        'TreePanel
        '
        Me.TreePanel.BackColor = System.Drawing.Color.White
        Me.TreePanel.Controls.Add(Me.cTree)
        Me.TreePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreePanel.Location = New System.Drawing.Point(0, 30)
        Me.TreePanel.Name = "TreePanel"
        Me.TreePanel.Padding = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.TreePanel.Size = New System.Drawing.Size(306, 505)
        Me.TreePanel.TabIndex = 4
        '
        'cTree
        '
        Me.cTree.BackColor = System.Drawing.Color.White
        Me.cTree.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.cTree.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cTree.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cTree.ForeColor = System.Drawing.Color.Black
        Me.cTree.HideSelection = False
        Me.cTree.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cTree.Indent = 16
        Me.cTree.ItemHeight = 24
        Me.cTree.LineColor = System.Drawing.Color.DodgerBlue
        Me.cTree.Location = New System.Drawing.Point(2, 4)
        Me.cTree.Margin = New System.Windows.Forms.Padding(4)
        Me.cTree.Name = "cTree"
        TreeNode23.Name = "ブックはありません"
        TreeNode23.Text = "ブックはありません"
        Me.cTree.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode23})
        Me.cTree.PathSeparator = "+"
        Me.cTree.Size = New System.Drawing.Size(302, 497)
        Me.cTree.TabIndex = 0
        '
        'cTreeFind
        '
        Me.cTreeFind.BackColor = System.Drawing.Color.LightGray
        Me.cTreeFind.Controls.Add(Me.SizeBtn)
        Me.cTreeFind.Controls.Add(Me.cNodeSeleText)
        Me.cTreeFind.Controls.Add(Me.cBackBtn)
        Me.cTreeFind.Controls.Add(Me.cNodeFind)
        Me.cTreeFind.Dock = System.Windows.Forms.DockStyle.Top
        Me.cTreeFind.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cTreeFind.Location = New System.Drawing.Point(0, 0)
        Me.cTreeFind.Name = "cTreeFind"
        Me.cTreeFind.Padding = New System.Windows.Forms.Padding(2)
        Me.cTreeFind.Size = New System.Drawing.Size(306, 30)
        Me.cTreeFind.TabIndex = 5
        '
        'SizeBtn
        '
        Me.SizeBtn.BackColor = System.Drawing.Color.White
        Me.SizeBtn.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SizeBtn.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SizeBtn.Location = New System.Drawing.Point(35, 5)
        Me.SizeBtn.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.SizeBtn.Minimum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.SizeBtn.Name = "SizeBtn"
        Me.SizeBtn.ReadOnly = True
        Me.SizeBtn.Size = New System.Drawing.Size(44, 20)
        Me.SizeBtn.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.SizeBtn, "項目やツールバー上のテキスト文字サイズを変更します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "文書の文字サイズは、執筆者が意図するサイズです" & _
                "ので変更できません。")
        Me.SizeBtn.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'cNodeSeleText
        '
        Me.cNodeSeleText.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cNodeSeleText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.cNodeSeleText.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cNodeSeleText.Location = New System.Drawing.Point(87, 6)
        Me.cNodeSeleText.Name = "cNodeSeleText"
        Me.cNodeSeleText.Size = New System.Drawing.Size(176, 20)
        Me.cNodeSeleText.TabIndex = 1
        '
        'cBackBtn
        '
        Me.cBackBtn.BackColor = System.Drawing.Color.LightGray
        Me.cBackBtn.FlatAppearance.BorderSize = 0
        Me.cBackBtn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Crimson
        Me.cBackBtn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.cBackBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cBackBtn.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cBackBtn.Image = Global.にゃんずプロセッサ.My.Resources.Resources.modosu
        Me.cBackBtn.Location = New System.Drawing.Point(2, 4)
        Me.cBackBtn.Name = "cBackBtn"
        Me.cBackBtn.Size = New System.Drawing.Size(27, 22)
        Me.cBackBtn.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cBackBtn, "直前に選択されていた項目に戻ります。")
        Me.cBackBtn.UseVisualStyleBackColor = False
        '
        'cNodeFind
        '
        Me.cNodeFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cNodeFind.BackColor = System.Drawing.Color.LightGray
        Me.cNodeFind.FlatAppearance.BorderSize = 0
        Me.cNodeFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Crimson
        Me.cNodeFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.cNodeFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cNodeFind.Image = Global.にゃんずプロセッサ.My.Resources.Resources.検索0
        Me.cNodeFind.Location = New System.Drawing.Point(269, 5)
        Me.cNodeFind.Name = "cNodeFind"
        Me.cNodeFind.Size = New System.Drawing.Size(28, 22)
        Me.cNodeFind.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cNodeFind, "項目の検索を行います。左のテキストボックスに検索したい項目名の" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "一部または全部を入力してからこの" & _
                "ボタンをクリックします。")
        Me.cNodeFind.UseVisualStyleBackColor = False
        '
        'cPanelRich
        '
        Me.cPanelRich.BackColor = System.Drawing.Color.White
        Me.cPanelRich.Controls.Add(Me.cRich)
        Me.cPanelRich.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cPanelRich.Location = New System.Drawing.Point(0, 30)
        Me.cPanelRich.Name = "cPanelRich"
        Me.cPanelRich.Padding = New System.Windows.Forms.Padding(6, 4, 6, 4)
        Me.cPanelRich.Size = New System.Drawing.Size(455, 505)
        Me.cPanelRich.TabIndex = 6
        '
        'cRich
        '
        Me.cRich.BackColor = System.Drawing.Color.White
        Me.cRich.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.cRich.ContextMenuStrip = Me.ContextMenuStrip1
        Me.cRich.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cRich.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cRich.ForeColor = System.Drawing.Color.Black
        Me.cRich.HideSelection = False
        Me.cRich.Location = New System.Drawing.Point(6, 4)
        Me.cRich.Margin = New System.Windows.Forms.Padding(4)
        Me.cRich.Name = "cRich"
        Me.cRich.ReadOnly = True
        Me.cRich.Size = New System.Drawing.Size(443, 497)
        Me.cRich.TabIndex = 5
        Me.cRich.Text = ""
        Me.cRich.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.コピー, Me.cタグの機能を実行})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(208, 48)
        '
        'コピー
        '
        Me.コピー.Name = "コピー"
        Me.コピー.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.コピー.Size = New System.Drawing.Size(207, 22)
        Me.コピー.Text = "コピー(&C)"
        '
        'cタグの機能を実行
        '
        Me.cタグの機能を実行.Name = "cタグの機能を実行"
        Me.cタグの機能を実行.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.J), System.Windows.Forms.Keys)
        Me.cタグの機能を実行.Size = New System.Drawing.Size(207, 22)
        Me.cタグの機能を実行.Text = "タグの機能を実行(&T)"
        '
        'cRichFind
        '
        Me.cRichFind.BackColor = System.Drawing.Color.LightGray
        Me.cRichFind.Controls.Add(Me.cHelpBtn)
        Me.cRichFind.Controls.Add(Me.cFindText)
        Me.cRichFind.Controls.Add(Me.cFindBtn)
        Me.cRichFind.Dock = System.Windows.Forms.DockStyle.Top
        Me.cRichFind.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cRichFind.Location = New System.Drawing.Point(0, 0)
        Me.cRichFind.Name = "cRichFind"
        Me.cRichFind.Padding = New System.Windows.Forms.Padding(4, 2, 2, 2)
        Me.cRichFind.Size = New System.Drawing.Size(455, 30)
        Me.cRichFind.TabIndex = 8
        '
        'cHelpBtn
        '
        Me.cHelpBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cHelpBtn.BackColor = System.Drawing.Color.LightGray
        Me.cHelpBtn.FlatAppearance.BorderSize = 0
        Me.cHelpBtn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Crimson
        Me.cHelpBtn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.cHelpBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cHelpBtn.Image = Global.にゃんずプロセッサ.My.Resources.Resources.Ques1
        Me.cHelpBtn.Location = New System.Drawing.Point(415, 5)
        Me.cHelpBtn.Name = "cHelpBtn"
        Me.cHelpBtn.Size = New System.Drawing.Size(28, 22)
        Me.cHelpBtn.TabIndex = 3
        Me.cHelpBtn.UseVisualStyleBackColor = False
        '
        'cFindText
        '
        Me.cFindText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.cFindText.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cFindText.Location = New System.Drawing.Point(6, 6)
        Me.cFindText.Name = "cFindText"
        Me.cFindText.Size = New System.Drawing.Size(200, 20)
        Me.cFindText.TabIndex = 2
        '
        'cFindBtn
        '
        Me.cFindBtn.BackColor = System.Drawing.Color.LightGray
        Me.cFindBtn.FlatAppearance.BorderSize = 0
        Me.cFindBtn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Crimson
        Me.cFindBtn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.cFindBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cFindBtn.Image = Global.にゃんずプロセッサ.My.Resources.Resources.検索0
        Me.cFindBtn.Location = New System.Drawing.Point(212, 5)
        Me.cFindBtn.Name = "cFindBtn"
        Me.cFindBtn.Size = New System.Drawing.Size(28, 22)
        Me.cFindBtn.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cFindBtn, "文書内の検索を行います。左のテキストボックスに検索したい" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "語句を入力してからこのボタンをクリック" & _
                "してください。")
        Me.cFindBtn.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.BackColor = System.Drawing.Color.DimGray
        Me.StatusStrip1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 535)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(767, 26)
        Me.StatusStrip1.TabIndex = 4
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(391, 21)
        Me.ToolStripStatusLabel1.Text = "NyanzuViewer v1.20  Copyright© 2015 Valrira All rights reserved."
        '
        'cHint
        '
        Me.cHint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cHint.AutoSize = True
        Me.cHint.BackColor = System.Drawing.Color.DimGray
        Me.cHint.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cHint.ForeColor = System.Drawing.Color.White
        Me.cHint.Location = New System.Drawing.Point(634, 540)
        Me.cHint.Name = "cHint"
        Me.cHint.Size = New System.Drawing.Size(85, 19)
        Me.cHint.TabIndex = 5
        Me.cHint.Text = "ヒントの表示"
        Me.cHint.UseVisualStyleBackColor = False
        '
        'fMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SlateGray
        Me.ClientSize = New System.Drawing.Size(767, 561)
        Me.Controls.Add(Me.cHint)
        Me.Controls.Add(Me.Spliter)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(322, 78)
        Me.Name = "fMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "にゃんずビューア"
        Me.Spliter.Panel1.ResumeLayout(False)
        Me.Spliter.Panel2.ResumeLayout(False)
        CType(Me.Spliter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Spliter.ResumeLayout(False)
        Me.TreePanel.ResumeLayout(False)
        Me.cTreeFind.ResumeLayout(False)
        Me.cTreeFind.PerformLayout()
        CType(Me.SizeBtn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cPanelRich.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.cRichFind.ResumeLayout(False)
        Me.cRichFind.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Spliter As System.Windows.Forms.SplitContainer
    Friend WithEvents cTree As System.Windows.Forms.TreeView
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreePanel As System.Windows.Forms.Panel
    Friend WithEvents cTreeFind As System.Windows.Forms.Panel
    Friend WithEvents cNodeFind As System.Windows.Forms.Button
    Friend WithEvents cRichFind As System.Windows.Forms.Panel
    Friend WithEvents cNodeSeleText As System.Windows.Forms.TextBox
    Friend WithEvents cFindBtn As System.Windows.Forms.Button
    Friend WithEvents cFindText As System.Windows.Forms.TextBox
    Friend WithEvents cHelpBtn As System.Windows.Forms.Button
    Friend WithEvents SizeBtn As System.Windows.Forms.NumericUpDown
    Friend WithEvents cBackBtn As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cPanelRich As System.Windows.Forms.Panel
    Friend WithEvents cRich As System.Windows.Forms.RichTextBox
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cHint As System.Windows.Forms.CheckBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents コピー As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cタグの機能を実行 As System.Windows.Forms.ToolStripMenuItem
End Class
