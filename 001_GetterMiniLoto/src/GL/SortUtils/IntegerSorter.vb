' Orders boxed values numerically for sorting calls that take an IComparer.
Namespace GL.SortUtils
''' <summary>
''' 整数の並べ替えを行うクラス
''' </summary>
''' <remarks></remarks>
Public Class IntegerSorter
    Implements IComparer

    Public Function Compare(ByVal x As Object, ByVal y As Object) _
                   As Integer Implements IComparer.Compare

        ' CInt throws for values it cannot convert.
        Return CInt(x).CompareTo(CInt(y))

    End Function 'IComparer.Compare

End Class
End Namespace
