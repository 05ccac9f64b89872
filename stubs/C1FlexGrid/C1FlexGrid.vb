' Stand-in for the ComponentOne C1FlexGrid library (not served by any registry): a grid of
' text cells.
Namespace C1.Win.C1FlexGrid

    ''' <summary>The grid's cell styles, kept as the text they are given.</summary>
    Public Class CellStyleCollection
        Public ReadOnly Property Definition As String
        Public Sub New(ByVal definition As String)
            Me.Definition = definition
        End Sub
    End Class

    Public Class C1FlexGrid
        Inherits DataGridView
        Implements System.ComponentModel.ISupportInitialize

        Public Property Styles As CellStyleCollection

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
