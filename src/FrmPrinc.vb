' Loads a ClsDocument from a file picked in the open dialog, then shows its keys as a tree under a
' single root node, building each key's subkeys recursively. Selecting a tree node fills the list
' view with that key's values, showing each value's name, type and text, with an icon picked by
' type. mDocument holds the loaded document for both refresh routines, and the image keys added at
' load are the ones the nodes and items refer to.
Option Strict On
Option Explicit On

Friend NotInheritable Class FrmPrinc

    ''' <summary>
    ''' Stays Nothing until a file is opened; while it is Nothing, RefreshLists just empties both
    ''' views.
    ''' </summary>
    Private mDocument As ClsDocument = Nothing

    Private Sub FrmPrinc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With ImgLV.Images
            .Add("Bin", My.Resources.IconBin)
            .Add("Str", My.Resources.IconString)
            .Add("Err", My.Resources.IconErr)
        End With

        With ImgTV.Images
            .Add("Root", My.Resources.IconRoot)
            .Add("Close", My.Resources.IconDirClosed)
            .Add("Open", My.Resources.IconDirOpen)
        End With

    End Sub

    Private Sub MnuFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFileOpen.Click

        With DiagOpen

            If .ShowDialog(Me) <> DialogResult.OK Then Return
            mDocument = New ClsDocument(.FileName)
            ' Needed because RefreshLists adds a new root without removing an existing one, so
            ' skipping this would show two trees.
            TV.Nodes.Clear()
            RefreshLists()

        End With

    End Sub

    Private Sub MnuFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFileExit.Click

        ' La fermeture de la fenêtre principale termine le programme
        Close()

    End Sub

    Private Sub RefreshLists()

        If mDocument Is Nothing = True Then

            TV.Nodes.Clear()
            LV.Items.Clear()

            Return

        End If

        Dim ListNodes As New List(Of TreeNode)

        For Each Key In mDocument

            ListNodes.Add(GetNode(Key))

        Next

        ' The root gets no Tag, unlike every node built by GetNode.
        Dim Root As New TreeNode("Poste de travail", ListNodes.ToArray)

        Root.ImageKey = "Root"

        TV.Nodes.Add(Root)

        LV.Items.Clear()

    End Sub

    Private Sub RefreshLV()

        LV.Items.Clear()

        ' True only for the root node, which leaves the list empty.
        If TV.SelectedNode.Tag Is Nothing = True Then Return

        Dim CurrentKey As ClsKey = DirectCast(TV.SelectedNode.Tag, ClsKey)

        For Each Value In CurrentKey.Values

            ' A value with an empty name is listed as "(par défaut)".
            Dim NewItem As ListViewItem = LV.Items.Add(IIF(Of String)(Value.Name.Length = 0, "(par défaut)", Value.Name))

            NewItem.SubItems.Add(Value.ValueType.ToString)

            Select Case Value.ValueType
                Case ClsValue.EValueType.REG_BINARY

                    NewItem.ImageKey = "Bin"

                Case ClsValue.EValueType.REG_DWORD

                    NewItem.ImageKey = "Bin"

                Case ClsValue.EValueType.REG_EXPAND_SZ

                    NewItem.ImageKey = "Str"

                Case ClsValue.EValueType.REG_MULTI_SZ

                    NewItem.ImageKey = "Str"

                Case ClsValue.EValueType.REG_NONE

                    NewItem.ImageKey = "Err"

                Case ClsValue.EValueType.REG_SZ

                    NewItem.ImageKey = "Str"

                ' Any other type gets no image key.
                Case Else

            End Select

            NewItem.SubItems.Add(Value.ValueText)

        Next

    End Sub

    ''' <summary>
    ''' Builds all child nodes depth-first before the node itself, so recursion depth follows key
    ''' nesting. Both branches set the same images and Tag and differ only in whether children are
    ''' passed.
    ''' </summary>
    Private Function GetNode(ByVal pKey As ClsKey) As TreeNode

        Dim ListNodes As New List(Of TreeNode)

        For Each Key In pKey

            ListNodes.Add(GetNode(Key))

        Next

        Dim NewNode As TreeNode

        If ListNodes.Count = 0 Then

            NewNode = New TreeNode(pKey.Name)

            NewNode.ImageKey = "Close"
            NewNode.SelectedImageKey = "Open"
            NewNode.Tag = pKey

        Else

            NewNode = New TreeNode(pKey.Name, ListNodes.ToArray)

            NewNode.ImageKey = "Close"
            NewNode.SelectedImageKey = "Open"
            NewNode.Tag = pKey

        End If

        Return NewNode

    End Function

    Private Sub TV_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV.AfterSelect

        RefreshLV()

    End Sub

End Class
