<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPrinc
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ColumnHeader3 As System.Windows.Forms.ColumnHeader
        Dim Mnu As System.Windows.Forms.MenuStrip
        Dim ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
        Dim ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
        Dim ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
        Dim ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPrinc))
        Me.MnuFileNew = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuFileOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuFileSave = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuFileSaveAs = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuFileExit = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuEditSearch = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuEditSearchNext = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuEditProps = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuEditShowCode = New System.Windows.Forms.ToolStripMenuItem
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.TV = New System.Windows.Forms.TreeView
        Me.ImgTV = New System.Windows.Forms.ImageList(Me.components)
        Me.LV = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ImgLV = New System.Windows.Forms.ImageList(Me.components)
        Me.CtxMnuAdd = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CtxMnuAdd_Key = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.CtxMnuAdd_String = New System.Windows.Forms.ToolStripMenuItem
        Me.CtxMnuAdd_Bin = New System.Windows.Forms.ToolStripMenuItem
        Me.CtxMnuAdd_DWORD = New System.Windows.Forms.ToolStripMenuItem
        Me.CtxMnuAdd_MultiString = New System.Windows.Forms.ToolStripMenuItem
        Me.CtxMnuAdd_ExtString = New System.Windows.Forms.ToolStripMenuItem
        Me.CtxMnuEdit = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CtxMnuEdit_Modif = New System.Windows.Forms.ToolStripMenuItem
        Me.CtxMnuEdit_ModifBin = New System.Windows.Forms.ToolStripMenuItem
        Me.CtxMnuEdit_Ren = New System.Windows.Forms.ToolStripMenuItem
        Me.CtxMnuEdit_Del = New System.Windows.Forms.ToolStripMenuItem
        Me.DiagOpen = New System.Windows.Forms.OpenFileDialog
        Me.DiagSave = New System.Windows.Forms.SaveFileDialog
        ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Mnu = New System.Windows.Forms.MenuStrip
        ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Mnu.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.CtxMnuAdd.SuspendLayout()
        Me.CtxMnuEdit.SuspendLayout()
        Me.SuspendLayout()
        '
        'ColumnHeader3
        '
        ColumnHeader3.Text = "Valeur"
        ColumnHeader3.Width = 120
        '
        'Mnu
        '
        Mnu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {ToolStripMenuItem1, ToolStripMenuItem6})
        Mnu.Location = New System.Drawing.Point(0, 0)
        Mnu.Name = "Mnu"
        Mnu.Size = New System.Drawing.Size(457, 24)
        Mnu.TabIndex = 1
        Mnu.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuFileNew, Me.MnuFileOpen, Me.MnuFileSave, Me.MnuFileSaveAs, ToolStripSeparator1, Me.MnuFileExit})
        ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        ToolStripMenuItem1.Size = New System.Drawing.Size(50, 20)
        ToolStripMenuItem1.Text = "&Fichier"
        '
        'MnuFileNew
        '
        Me.MnuFileNew.Enabled = False
        Me.MnuFileNew.Image = Global.RegExplore.My.Resources.Resources.MnuNewDoc
        Me.MnuFileNew.Name = "MnuFileNew"
        Me.MnuFileNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.MnuFileNew.Size = New System.Drawing.Size(210, 22)
        Me.MnuFileNew.Text = "&Nouveau"
        '
        'MnuFileOpen
        '
        Me.MnuFileOpen.Image = Global.RegExplore.My.Resources.Resources.MnuOpen
        Me.MnuFileOpen.Name = "MnuFileOpen"
        Me.MnuFileOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.MnuFileOpen.Size = New System.Drawing.Size(210, 22)
        Me.MnuFileOpen.Text = "&Ouvrir"
        '
        'MnuFileSave
        '
        Me.MnuFileSave.Enabled = False
        Me.MnuFileSave.Image = Global.RegExplore.My.Resources.Resources.MnuSave
        Me.MnuFileSave.Name = "MnuFileSave"
        Me.MnuFileSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.MnuFileSave.Size = New System.Drawing.Size(210, 22)
        Me.MnuFileSave.Text = "&Enregistrer"
        '
        'MnuFileSaveAs
        '
        Me.MnuFileSaveAs.Enabled = False
        Me.MnuFileSaveAs.Name = "MnuFileSaveAs"
        Me.MnuFileSaveAs.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.MnuFileSaveAs.Size = New System.Drawing.Size(210, 22)
        Me.MnuFileSaveAs.Text = "Enregistrer &sous"
        '
        'ToolStripSeparator1
        '
        ToolStripSeparator1.Name = "ToolStripSeparator1"
        ToolStripSeparator1.Size = New System.Drawing.Size(207, 6)
        '
        'MnuFileExit
        '
        Me.MnuFileExit.Image = Global.RegExplore.My.Resources.Resources.MnuClose
        Me.MnuFileExit.Name = "MnuFileExit"
        Me.MnuFileExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.MnuFileExit.Size = New System.Drawing.Size(210, 22)
        Me.MnuFileExit.Text = "&Quitter"
        '
        'ToolStripMenuItem6
        '
        ToolStripMenuItem6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuEditSearch, Me.MnuEditSearchNext, ToolStripSeparator3, Me.MnuEditProps, Me.MnuEditShowCode})
        ToolStripMenuItem6.Enabled = False
        ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        ToolStripMenuItem6.Size = New System.Drawing.Size(51, 20)
        ToolStripMenuItem6.Text = "&Edition"
        '
        'MnuEditSearch
        '
        Me.MnuEditSearch.Image = Global.RegExplore.My.Resources.Resources.MnuSearch
        Me.MnuEditSearch.Name = "MnuEditSearch"
        Me.MnuEditSearch.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.MnuEditSearch.Size = New System.Drawing.Size(189, 22)
        Me.MnuEditSearch.Text = "&Rechercher"
        '
        'MnuEditSearchNext
        '
        Me.MnuEditSearchNext.Image = Global.RegExplore.My.Resources.Resources.MnuSearchNext
        Me.MnuEditSearchNext.Name = "MnuEditSearchNext"
        Me.MnuEditSearchNext.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.MnuEditSearchNext.Size = New System.Drawing.Size(189, 22)
        Me.MnuEditSearchNext.Text = "Rechercher &suivant"
        '
        'ToolStripSeparator3
        '
        ToolStripSeparator3.Name = "ToolStripSeparator3"
        ToolStripSeparator3.Size = New System.Drawing.Size(186, 6)
        '
        'MnuEditProps
        '
        Me.MnuEditProps.Enabled = False
        Me.MnuEditProps.Image = Global.RegExplore.My.Resources.Resources.MnuProp
        Me.MnuEditProps.Name = "MnuEditProps"
        Me.MnuEditProps.Size = New System.Drawing.Size(189, 22)
        Me.MnuEditProps.Text = "&Propriétés"
        '
        'MnuEditShowCode
        '
        Me.MnuEditShowCode.Enabled = False
        Me.MnuEditShowCode.Image = Global.RegExplore.My.Resources.Resources.MnuEditCode
        Me.MnuEditShowCode.Name = "MnuEditShowCode"
        Me.MnuEditShowCode.Size = New System.Drawing.Size(189, 22)
        Me.MnuEditShowCode.Text = "&Voir le code"
        '
        'ToolStripSeparator4
        '
        ToolStripSeparator4.Name = "ToolStripSeparator4"
        ToolStripSeparator4.Size = New System.Drawing.Size(163, 6)
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 24)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TV)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.LV)
        Me.SplitContainer1.Size = New System.Drawing.Size(457, 249)
        Me.SplitContainer1.SplitterDistance = 152
        Me.SplitContainer1.TabIndex = 0
        '
        'TV
        '
        Me.TV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TV.ImageIndex = 0
        Me.TV.ImageList = Me.ImgTV
        Me.TV.Location = New System.Drawing.Point(0, 0)
        Me.TV.Name = "TV"
        Me.TV.SelectedImageIndex = 0
        Me.TV.Size = New System.Drawing.Size(152, 249)
        Me.TV.TabIndex = 0
        '
        'ImgTV
        '
        Me.ImgTV.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImgTV.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImgTV.TransparentColor = System.Drawing.Color.Transparent
        '
        'LV
        '
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, ColumnHeader3})
        Me.LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV.FullRowSelect = True
        Me.LV.LargeImageList = Me.ImgLV
        Me.LV.Location = New System.Drawing.Point(0, 0)
        Me.LV.MultiSelect = False
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(301, 249)
        Me.LV.SmallImageList = Me.ImgLV
        Me.LV.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.LV.TabIndex = 0
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Nom"
        Me.ColumnHeader1.Width = 104
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Type"
        '
        'ImgLV
        '
        Me.ImgLV.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImgLV.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImgLV.TransparentColor = System.Drawing.Color.Transparent
        '
        'CtxMnuAdd
        '
        Me.CtxMnuAdd.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxMnuAdd_Key, Me.ToolStripSeparator2, Me.CtxMnuAdd_String, Me.CtxMnuAdd_Bin, Me.CtxMnuAdd_DWORD, Me.CtxMnuAdd_MultiString, Me.CtxMnuAdd_ExtString})
        Me.CtxMnuAdd.Name = "ContextMenuStrip1"
        Me.CtxMnuAdd.ShowImageMargin = False
        Me.CtxMnuAdd.Size = New System.Drawing.Size(227, 142)
        '
        'CtxMnuAdd_Key
        '
        Me.CtxMnuAdd_Key.Name = "CtxMnuAdd_Key"
        Me.CtxMnuAdd_Key.Size = New System.Drawing.Size(226, 22)
        Me.CtxMnuAdd_Key.Text = "Nouvelle clé"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(223, 6)
        '
        'CtxMnuAdd_String
        '
        Me.CtxMnuAdd_String.Name = "CtxMnuAdd_String"
        Me.CtxMnuAdd_String.Size = New System.Drawing.Size(226, 22)
        Me.CtxMnuAdd_String.Text = "Nouvelle valeur de chaine"
        '
        'CtxMnuAdd_Bin
        '
        Me.CtxMnuAdd_Bin.Name = "CtxMnuAdd_Bin"
        Me.CtxMnuAdd_Bin.Size = New System.Drawing.Size(226, 22)
        Me.CtxMnuAdd_Bin.Text = "Nouvelle valeur binaire"
        '
        'CtxMnuAdd_DWORD
        '
        Me.CtxMnuAdd_DWORD.Name = "CtxMnuAdd_DWORD"
        Me.CtxMnuAdd_DWORD.Size = New System.Drawing.Size(226, 22)
        Me.CtxMnuAdd_DWORD.Text = "Nouvelle valeur DWORD"
        '
        'CtxMnuAdd_MultiString
        '
        Me.CtxMnuAdd_MultiString.Name = "CtxMnuAdd_MultiString"
        Me.CtxMnuAdd_MultiString.Size = New System.Drawing.Size(226, 22)
        Me.CtxMnuAdd_MultiString.Text = "Nouvelle valeur de chaine multiple"
        '
        'CtxMnuAdd_ExtString
        '
        Me.CtxMnuAdd_ExtString.Name = "CtxMnuAdd_ExtString"
        Me.CtxMnuAdd_ExtString.Size = New System.Drawing.Size(226, 22)
        Me.CtxMnuAdd_ExtString.Text = "Nouvelle valeur de chaine extensible"
        '
        'CtxMnuEdit
        '
        Me.CtxMnuEdit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxMnuEdit_Modif, Me.CtxMnuEdit_ModifBin, ToolStripSeparator4, Me.CtxMnuEdit_Ren, Me.CtxMnuEdit_Del})
        Me.CtxMnuEdit.Name = "CtxMnuEdit"
        Me.CtxMnuEdit.ShowImageMargin = False
        Me.CtxMnuEdit.Size = New System.Drawing.Size(167, 98)
        '
        'CtxMnuEdit_Modif
        '
        Me.CtxMnuEdit_Modif.Name = "CtxMnuEdit_Modif"
        Me.CtxMnuEdit_Modif.Size = New System.Drawing.Size(166, 22)
        Me.CtxMnuEdit_Modif.Text = "&Modifier la valeur"
        '
        'CtxMnuEdit_ModifBin
        '
        Me.CtxMnuEdit_ModifBin.Name = "CtxMnuEdit_ModifBin"
        Me.CtxMnuEdit_ModifBin.Size = New System.Drawing.Size(166, 22)
        Me.CtxMnuEdit_ModifBin.Text = "Modifier la valeur &binaire"
        '
        'CtxMnuEdit_Ren
        '
        Me.CtxMnuEdit_Ren.Name = "CtxMnuEdit_Ren"
        Me.CtxMnuEdit_Ren.Size = New System.Drawing.Size(166, 22)
        Me.CtxMnuEdit_Ren.Text = "&Renommer"
        '
        'CtxMnuEdit_Del
        '
        Me.CtxMnuEdit_Del.Name = "CtxMnuEdit_Del"
        Me.CtxMnuEdit_Del.Size = New System.Drawing.Size(166, 22)
        Me.CtxMnuEdit_Del.Text = "&Supprimer"
        '
        'DiagOpen
        '
        Me.DiagOpen.Filter = "Fichiers REG (*.reg)|*.reg"
        Me.DiagOpen.SupportMultiDottedExtensions = True
        Me.DiagOpen.Title = "Ouverture d'un fichier REG"
        '
        'FrmPrinc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(457, 273)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Mnu)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Mnu
        Me.Name = "FrmPrinc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Explorateur de fichiers REG"
        Mnu.ResumeLayout(False)
        Mnu.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.CtxMnuAdd.ResumeLayout(False)
        Me.CtxMnuEdit.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents DiagOpen As System.Windows.Forms.OpenFileDialog
    Private WithEvents DiagSave As System.Windows.Forms.SaveFileDialog
    Private WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Private WithEvents MnuFileNew As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MnuFileOpen As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MnuFileSave As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MnuEditSearch As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MnuEditSearchNext As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents CtxMnuAdd As System.Windows.Forms.ContextMenuStrip
    Private WithEvents CtxMnuAdd_Key As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents CtxMnuAdd_String As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents CtxMnuAdd_Bin As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents CtxMnuAdd_DWORD As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents CtxMnuAdd_MultiString As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents CtxMnuAdd_ExtString As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MnuFileSaveAs As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents CtxMnuEdit As System.Windows.Forms.ContextMenuStrip
    Private WithEvents MnuEditProps As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MnuEditShowCode As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents CtxMnuEdit_Ren As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents CtxMnuEdit_Modif As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents CtxMnuEdit_ModifBin As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents CtxMnuEdit_Del As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ImgLV As System.Windows.Forms.ImageList
    Private WithEvents TV As System.Windows.Forms.TreeView
    Private WithEvents LV As System.Windows.Forms.ListView
    Private WithEvents ImgTV As System.Windows.Forms.ImageList
    Private WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Private WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader

End Class
