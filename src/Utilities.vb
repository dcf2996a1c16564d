''' <summary>
''' Array and list helpers for the drill.
''' </summary>
Public Module Utilities

    Private ReadOnly m_random As New Random()

    ''' <summary>
    ''' An array of count elements, each left at its default value.
    ''' </summary>
    Public Function CreateArray(Of T)(ByVal count As Integer) As T()
        Return New T(count - 1) {}
    End Function

    ''' <summary>
    ''' Shuffles the list in place (Fisher-Yates), so every order is equally likely.
    ''' </summary>
    Public Sub RandomizeList(Of T)(ByVal list As IList(Of T))
        For index As Integer = list.Count - 1 To 1 Step -1
            Dim swapIndex As Integer = m_random.Next(index + 1)
            Dim item As T = list(index)

            list(index) = list(swapIndex)
            list(swapIndex) = item
        Next
    End Sub

End Module
