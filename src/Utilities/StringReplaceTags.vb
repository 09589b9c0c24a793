Namespace Utilities.Language
    ''' <summary>
    ''' One replace tag the code editor can insert, such as "__UP_color__".
    ''' </summary>
    Public Class StringReplaceTag
        Private _Name As String

        Public Sub New(ByVal Name As String)
            _Name = Name
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return _Name
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The replace tags offered by the code editor's Insert Replace Tag menu, in the order added.
    ''' </summary>
    Public Class StringReplaceTags
        Inherits System.Collections.ObjectModel.Collection(Of StringReplaceTag)

        Public Sub AddTag(ByVal Name As String)
            Add(New StringReplaceTag(Name))
        End Sub
    End Class
End Namespace
