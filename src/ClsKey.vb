''' <summary>
''' A node of the key tree that keeps child nodes by name in one dictionary and its own values in a
''' ClsListValues. A path array is consumed one segment per level. Each node drops its own leading
''' segment, then either stores the values or hands the rest of the path to the child named by the
''' next segment, creating that child when it is absent. Index-based members work on fresh copies of
''' the dictionary's Keys or Values.
''' </summary>
Friend NotInheritable Class ClsKey

    Implements System.Collections.Generic.IList(Of ClsKey)

    Private mKeys As New Dictionary(Of String, ClsKey)
    Private mValues As New ClsListValues
    Private mName As String

    Public Sub New(ByVal pKeys As String(), ByVal pValues As String())
        ' Nom de la clé
        mName = pKeys(0)

        ' pKeys(0) becomes the name and Add then strips that same segment, so {"A","B"} makes node
        ' A with a child B holding the values.
        Add(pKeys, pValues)
    End Sub

    Public Sub New(ByVal pName As String)
        mName = pName
    End Sub

    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal value As String)
            ' Renaming does not re-key the entry in the parent's dictionary, which keeps the name
            ' used when the node was added.
            mName = value
        End Set
    End Property

    Public ReadOnly Property Values() As ClsListValues
        Get
            Return mValues
        End Get
    End Property

    ''' <summary>
    ''' Expects pKeys(0) to be this node's own name, and pKeys must hold at least one element or
    ''' RemoveAt throws.
    ''' </summary>
    Public Sub Add(ByVal pKeys As String(), ByVal pValues As String())
        Dim lCollecKeys As New List(Of String)
        lCollecKeys.AddRange(pKeys)
        lCollecKeys.RemoveAt(0)

        ' With no segment left the path ends at this node, so the lines are parsed into its
        ' values; a repeated section adds more values here.
        If lCollecKeys.Count = 0 Then
            mValues.Add(pValues)
        Else
            Dim lKey As ClsKey = Nothing
            If mKeys.TryGetValue(lCollecKeys(0), lKey) Then
                lKey.Add(lCollecKeys.ToArray, pValues)
            Else
                ' The new child's constructor takes the remaining path, names itself from its
                ' first segment and recurses.
                Add(New ClsKey(lCollecKeys.ToArray, pValues))
            End If
        End If
    End Sub

    Public Sub Add(ByVal item As ClsKey) Implements System.Collections.Generic.IList(Of ClsKey).Add
        ' A duplicate child name makes Dictionary.Add throw ArgumentException.
        mKeys.Add(item.Name, item)
    End Sub

    Public Sub Clear() Implements System.Collections.Generic.IList(Of ClsKey).Clear
        mKeys.Clear()
    End Sub

    Public Function Contains(ByVal item As ClsKey) As Boolean Implements System.Collections.Generic.IList(Of ClsKey).Contains
        Dim lCollec As New List(Of ClsKey)
        lCollec.AddRange(mKeys.Values)

        Return lCollec.Contains(item)
    End Function

    Public Sub CopyTo(ByVal array() As ClsKey, ByVal arrayIndex As Integer) Implements System.Collections.Generic.IList(Of ClsKey).CopyTo
        mKeys.Values.CopyTo(array, arrayIndex)
    End Sub

    Public ReadOnly Property Count() As Integer Implements System.Collections.Generic.IList(Of ClsKey).Count
        Get
            Return mKeys.Count
        End Get
    End Property

    Public ReadOnly Property IsReadOnly() As Boolean Implements System.Collections.Generic.IList(Of ClsKey).IsReadOnly
        Get
            Return False
        End Get
    End Property

    Public Function Remove(ByVal item As ClsKey) As Boolean Implements System.Collections.Generic.IList(Of ClsKey).Remove
        Dim lCollecNames As New List(Of String)
        lCollecNames.AddRange(mKeys.Keys)

        ' Keys and Values enumerate in the same order, so the item's position among the values
        ' locates its name; an item not held gives -1 and the indexer throws.
        Return mKeys.Remove(lCollecNames(IndexOf(item)))
    End Function

    Public Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of ClsKey) Implements System.Collections.Generic.IEnumerable(Of ClsKey).GetEnumerator
        Return mKeys.Values.GetEnumerator
    End Function

    Public Function IndexOf(ByVal item As ClsKey) As Integer Implements System.Collections.Generic.IList(Of ClsKey).IndexOf
        Dim lKeys As New List(Of ClsKey)
        lKeys.AddRange(mKeys.Values)
        Return lKeys.IndexOf(item)
    End Function

    Private Sub Insert(ByVal index As Integer, ByVal item As ClsKey) Implements System.Collections.Generic.IList(Of ClsKey).Insert
        Throw New NotImplementedException
    End Sub

    Default Public Property Item(ByVal index As Integer) As ClsKey Implements System.Collections.Generic.IList(Of ClsKey).Item
        Get
            Dim lKeys As New List(Of ClsKey)
            lKeys.AddRange(mKeys.Values)
            Return lKeys(index)
        End Get
        Set(ByVal value As ClsKey)
            Throw New NotImplementedException
        End Set
    End Property

    Public Sub RemoveAt(ByVal index As Integer) Implements System.Collections.Generic.IList(Of ClsKey).RemoveAt
        Dim lCollecNames As New List(Of String)
        lCollecNames.AddRange(mKeys.Keys)

        mKeys.Remove(lCollecNames(index))
    End Sub

    Public Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        Return GetEnumerator()
    End Function
End Class
