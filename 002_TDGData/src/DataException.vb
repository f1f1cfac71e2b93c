''' <summary>
''' Exception whose Message property returns the text given to the constructor, kept in its own
''' field.
''' </summary>
Public Class DataException
    Inherits ApplicationException
    Private m_message As String

    Public Sub New(ByVal Message As String)
        m_message = Message
    End Sub

    Public Overrides ReadOnly Property Message() As String
        Get

            Return m_message

        End Get
    End Property

End Class
