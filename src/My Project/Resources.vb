Namespace My.Resources
    ''' <summary>
    ''' The project's resources: the window icon, embedded from rename.ico.
    ''' </summary>
    Friend Module Resources
        Friend ReadOnly Property rename() As Icon
            Get
                Return New Icon(GetType(Resources).Assembly.GetManifestResourceStream("rename.ico"))
            End Get
        End Property
    End Module
End Namespace
