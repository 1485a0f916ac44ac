' Stand-in for the LabelArray of the VB6 compatibility library, which cannot be had here.
' Only the members that FrmMain and its designer call: the constructor taking the container,
' SetIndex, Count, the default indexer and ISupportInitialize.
Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    Public Class LabelArray
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly mLabels As New SortedDictionary(Of Short, System.Windows.Forms.Label)

        Public Sub New(ByVal Container As System.ComponentModel.IContainer)
            Container.Add(Me)
        End Sub

        Public Sub SetIndex(ByVal o As System.Windows.Forms.Label, ByVal Index As Short)
            mLabels(Index) = o
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As System.Windows.Forms.Label
            Get
                Return mLabels(Index)
            End Get
        End Property

        Public Function Count() As Short
            Return CShort(mLabels.Count)
        End Function

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
