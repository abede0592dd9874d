Partial Class DocumentSearcher

    ''' <summary>
    ''' The category picker, shown only when the editor has no category.
    ''' </summary>
    Public ReadOnly Property CategoryPicker As Control
        Get
            Return cmbCategory
        End Get
    End Property

    Public ReadOnly Property StatusLabel As Control
        Get
            Return KryptonLabel1
        End Get
    End Property

    Public ReadOnly Property StatusPicker As Control
        Get
            Return cmbStatus
        End Get
    End Property

End Class
