' Parses a text file of bracketed key paths followed by value lines into a tree. Top-level ClsKey
' nodes are kept here by name, deeper path segments become child nodes, and each section's lines
' go to the matching node's ClsListValues. A repeated path merges into the existing nodes.
' Index-based IList members copy the dictionary's Keys or Values into a list on each call, relying
' on both enumerating in the same order.
Imports LanvoZo.NHLog

Friend NotInheritable Class ClsDocument

    Implements System.Collections.Generic.IList(Of ClsKey)

    Private mFileName As String
    Private mKeys As New Dictionary(Of String, ClsKey)

    Public Sub New(ByVal pFileName As String)
        NHLog.AddLog("ClsDocument.New", "Ouverture du fichier ""{0}""", pFileName, NHLog.EPrio.INFO)

        mFileName = pFileName
        ' A missing file leaves the document empty without error, and the success message below is
        ' still logged.
        If IO.File.Exists(pFileName) Then

            ' Ouverture du fichier
            Dim lContenu As String = ""
            Try
                lContenu = My.Computer.FileSystem.ReadAllText(pFileName)
            Catch ex As Exception
                Throw ex
            End Try

            ' CR and LF each split separately, so a CRLF yields an empty element between lines
            ' that the Length > 0 tests below skip.
            Dim lLignes As String() = lContenu.Split(vbCrLf.ToCharArray)
            Dim lCollec As New List(Of String)
            Dim lKeys As String = ""
            ' The loop starts at index 1, so the file's first line is never parsed and anything on
            ' it is ignored.
            For x As Integer = 1 To lLignes.GetUpperBound(0)
                If lLignes(x).Length > 0 AndAlso lLignes(x).Substring(0, 1) = "[" Then
                    '(91 = [)
                    ' Début d'un noeud

                    If lKeys.Length > 0 Then
                        ' Flushes the previous section before a new one starts: "[A\B]" trims to
                        ' "A\B" and splits into {"A", "B"}, giving node A with child B.
                        Add(lKeys.Trim("["c).Trim("]"c).Split("\"c), lCollec.ToArray)
                        lCollec.Clear()
                    End If

                    lKeys = lLignes(x)
                Else
                    If lLignes(x).Length > 0 Then
                        ' A line opens a new value only if it starts with a quote or @ and has
                        ' more than one character. Any other line, such as the wrapped rest of a
                        ' hex list, is appended to the last value with a CRLF, which ClsValue
                        ' later turns into a separator.
                        If InStr("""@", lLignes(x).Substring(0, 1)) = 0 OrElse lLignes(x).Length = 1 Then
                            '(34 = ")
                            ' Ajout de la ligne précédente
                            lCollec(lCollec.Count - 1) &= vbCrLf & lLignes(x)
                        Else
                            lCollec.Add(lLignes(x))
                        End If
                    End If
                End If
            Next

            ' Ajout de la ligne en cours
            If lKeys.Length > 0 Then
                ' Flushes the last section, since no later header triggers it.
                Add(lKeys.Trim("["c).Trim("]"c).Split("\"c), lCollec.ToArray)
                lCollec.Clear()
            End If
        End If

        NHLog.AddLog("ClsDocument.New", "Ouverture du fichier ""{0}"" réussie", pFileName, NHLog.EPrio.INFO)
    End Sub

    ''' <summary>
    ''' An existing top-level node receives the full path and descends itself; otherwise a new
    ''' ClsKey builds the whole branch from the path.
    ''' </summary>
    Private Sub Add(ByVal pKeys As String(), ByVal pValues As String())
        Dim lKey As ClsKey = Nothing
        If mKeys.TryGetValue(pKeys(0), lKey) Then
            lKey.Add(pKeys, pValues)
        Else
            lKey = New ClsKey(pKeys, pValues)
            Add(lKey)
        End If
    End Sub


    Private Sub Add(ByVal item As ClsKey) Implements System.Collections.Generic.IList(Of ClsKey).Add
        ' Dictionary.Add throws ArgumentException when the name is already present, so top-level
        ' names stay unique.
        mKeys.Add(item.Name, item)
    End Sub

    Public Sub Clear() Implements System.Collections.Generic.IList(Of ClsKey).Clear
        mKeys.Clear()
    End Sub

    Public Function Contains(ByVal item As ClsKey) As Boolean Implements System.Collections.Generic.IList(Of ClsKey).Contains
        ' ClsKey has no Equals override, so this matches by reference.
        Return mKeys.ContainsValue(item)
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
        Dim lKeys As New List(Of ClsKey)
        lKeys.AddRange(mKeys.Values)
        Dim lCollecNames As New List(Of String)
        lCollecNames.AddRange(mKeys.Keys)

        ' The item's position among the values gives its name's position among the keys; an item
        ' not held gives -1 and the list indexer throws ArgumentOutOfRangeException.
        Return mKeys.Remove(lCollecNames(lKeys.IndexOf(item)))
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

    End Sub

    Default Public Property Item(ByVal index As Integer) As ClsKey Implements System.Collections.Generic.IList(Of ClsKey).Item
        Get
            Dim lKeys As New List(Of ClsKey)
            lKeys.AddRange(mKeys.Values)
            ' Every access copies all values, so looping over Item by index costs quadratic time,
            ' while For Each avoids the copy.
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
        Return mKeys.Values.GetEnumerator
    End Function


End Class
