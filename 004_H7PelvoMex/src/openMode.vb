''' <summary>
''' Supplies three fixed mode strings through read-only instance properties, so a caller must create
''' an openMode to read them.
''' </summary>
Friend NotInheritable Class openMode

    Public ReadOnly Property seiki() As String
        Get
            Return ""
        End Get
    End Property

    Public ReadOnly Property taiken() As String
        Get
            Return "Taiken"
        End Get
    End Property

    Public ReadOnly Property backNumber() As String
        Get
            Return "BackNumber"
        End Get
    End Property
End Class
