Friend Module MdlFriend

    ' Remplace des IIF genants car ils lancent les deux fonctions qu'ils appellent dans leur arguments
    Public Function IIF(Of T)(ByVal pCond As Boolean, ByVal pValT As T, ByVal pValF As T) As T
        ' Both arguments are still evaluated before the call; only the result is typed T.
        Return If(pCond = True, pValT, pValF)
    End Function

    Public Function Min(Of T As IComparable)(ByVal pValue1 As T, ByVal pValue2 As T) As T
        ' On a tie pValue1 is returned; a Nothing pValue1 throws.
        Return If(pValue1.CompareTo(pValue2) <= 0, pValue1, pValue2)
    End Function

    Public Function Max(Of T As IComparable)(ByVal pValue1 As T, ByVal pValue2 As T) As T
        Return If(pValue1.CompareTo(pValue2) >= 0, pValue1, pValue2)
    End Function

End Module
