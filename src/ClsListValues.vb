' Holds the values of one key, indexed by value name, and turns raw value lines into ClsValue
' objects. A line that fails to parse, or whose name is already present, is logged as a warning
' and skipped so the rest of the section still loads. Index-based members copy the dictionary's
' Keys or Values on each call and rely on both sharing one order.
Imports LanvoZo.NHLog

Friend NotInheritable Class ClsListValues
    Implements System.Collections.Generic.IList(Of ClsValue)

    Private mValues As New Dictionary(Of String, ClsValue)

    ''' <summary>
    ''' Each string is one value line, possibly several physical lines joined by CRLF.
    ''' </summary>
    Public Sub Add(ByVal item As IList(Of String))
        For Each lChaine As String In item
            Try
                ' Both the ClsValue constructor and the dictionary insert can throw here, and
                ' either way only this line is lost.
                Add(New ClsValue(lChaine))
            Catch ex As Exception
                NHLog.AddLog("ClsListValues.Add", "Exception, Données '{0}' : {1}", lChaine, ex, NHLog.EPrio.WARNING)
                Continue For
            End Try
        Next
    End Sub

    Public Sub Add(ByVal item As ClsValue) Implements System.Collections.Generic.IList(Of ClsValue).Add
        ' The name is the key, so a second value with the same name, including a second default
        ' value, throws ArgumentException.
        mValues.Add(item.Name, item)
    End Sub

    Public Sub Clear() Implements System.Collections.Generic.IList(Of ClsValue).Clear
        mValues.Clear()
    End Sub

    Public Function Contains(ByVal item As ClsValue) As Boolean Implements System.Collections.Generic.IList(Of ClsValue).Contains
        Dim lCollec As New List(Of ClsValue)
        lCollec.AddRange(mValues.Values)
        Return lCollec.Contains(item)
    End Function

    Public Sub CopyTo(ByVal array() As ClsValue, ByVal arrayIndex As Integer) Implements System.Collections.Generic.IList(Of ClsValue).CopyTo
        mValues.Values.CopyTo(array, arrayIndex)
    End Sub

    Public ReadOnly Property Count() As Integer Implements System.Collections.Generic.IList(Of ClsValue).Count
        Get
            Return mValues.Count
        End Get
    End Property

    Public ReadOnly Property IsReadOnly() As Boolean Implements System.Collections.Generic.IList(Of ClsValue).IsReadOnly
        Get
            Return False
        End Get
    End Property

    Public Function Remove(ByVal item As ClsValue) As Boolean Implements System.Collections.Generic.IList(Of ClsValue).Remove
        Dim lCollecNames As New List(Of String)
        lCollecNames.AddRange(mValues.Keys)

        ' Finds the name at the item's position among the values; an item not held gives -1 and
        ' the indexer throws.
        Return mValues.Remove(lCollecNames(IndexOf(item)))
    End Function

    Public Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of ClsValue) Implements System.Collections.Generic.IEnumerable(Of ClsValue).GetEnumerator
        Return mValues.Values.GetEnumerator
    End Function

    Public Function IndexOf(ByVal item As ClsValue) As Integer Implements System.Collections.Generic.IList(Of ClsValue).IndexOf
        Dim lKeys As New List(Of ClsValue)
        lKeys.AddRange(mValues.Values)
        Return lKeys.IndexOf(item)
    End Function

    Private Sub Insert(ByVal index As Integer, ByVal item As ClsValue) Implements System.Collections.Generic.IList(Of ClsValue).Insert
        Throw New NotImplementedException
    End Sub

    Default Public Property Item(ByVal index As Integer) As ClsValue Implements System.Collections.Generic.IList(Of ClsValue).Item
        Get
            Dim lKeys As New List(Of ClsValue)
            lKeys.AddRange(mValues.Values)
            ' Copies all values on every access, so position follows the dictionary's enumeration
            ' order.
            Return lKeys(index)
        End Get
        Set(ByVal value As ClsValue)
            Throw New NotImplementedException
        End Set
    End Property

    Public Sub RemoveAt(ByVal index As Integer) Implements System.Collections.Generic.IList(Of ClsValue).RemoveAt
        Dim lCollecNames As New List(Of String)
        lCollecNames.AddRange(mValues.Keys)

        ' Removes by position in key order, which matches the positions used by Item and IndexOf.
        mValues.Remove(lCollecNames(index))
    End Sub

    Public Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        Return GetEnumerator()
    End Function
End Class
