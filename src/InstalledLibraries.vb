''' <summary>
''' Holds an ID and a display value, both fixed by the constructor with no setters; ToString returns
''' the value, so string conversion or list display shows the value rather than the ID.
''' </summary>
Public Class InstalledLibraries

    Private _id As String
    Private _value As String

    Public Sub New(ByVal id As String, ByVal value As String)
        _id = id
        _value = value
    End Sub

    Public ReadOnly Property ID As String
        Get
            Return _id
        End Get
    End Property

    Public ReadOnly Property Value As String
        Get
            Return _value
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return Value
    End Function

End Class
