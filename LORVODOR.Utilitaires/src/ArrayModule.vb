Public Module ArrayModule
    <System.Runtime.CompilerServices.Extension()> _
    Sub RemoveAt(Of T)(ByRef arr() As T, ByVal index As Integer)
        Dim uBound As Integer = arr.GetUpperBound(0)
        Dim lBound As Integer = arr.GetLowerBound(0)
        ' One less than the length, e.g. 5 elements give arrLen 4 and newArr indices 0 to 3; the
        ' copies start at 0, so arr must be zero-based.
        Dim arrLen As Integer = uBound - lBound

        If index < lBound OrElse index > uBound Then
            Throw New ArgumentOutOfRangeException( _
                    String.Format("Index must be from {0} to {1}.", lBound, uBound))
        Else
            'create an array 1 element less than the old array
            Dim newArr(arrLen - 1) As T

            'copy the elements up to the index
            Array.Copy(arr, 0, newArr, 0, index)

            'copy the elements after the index
            Array.Copy(arr, index + 1, newArr, index, uBound - index)

            'return the new array
            arr = newArr
        End If
    End Sub


    ''' <summary>
    ''' Each call copies the whole array into a new one.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Sub Add(Of T)(ByRef arr() As T, ByVal item As T)
        'the function Resize expects a reference to an array, this is why we need ByRef in the 
        'signature.
        Array.Resize(arr, arr.Length + 1)
        arr(arr.Length - 1) = item
    End Sub 'Add
End Module
