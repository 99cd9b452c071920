Namespace My
    Partial Friend Class MyApplication

        ''' <summary>
        ''' Window title that marks the events form as accepted: the accept button sets Mensaje8
        ''' and the closing form compares with Mensaje7, so both give the same text. The title
        ''' text is not in the project; the plainest value (empty) stands in for it.
        ''' </summary>
        Public ReadOnly Property Mensaje7 As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property Mensaje8 As String
            Get
                Return Mensaje7
            End Get
        End Property

    End Class
End Namespace
