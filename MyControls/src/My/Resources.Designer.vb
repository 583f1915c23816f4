Namespace My.Resources

    ''' <summary>
    ''' The project's images, embedded in the assembly from the Resources folder.
    ''' </summary>
    Friend Module Resources

        ''' <summary>
        ''' Blank placeholder for the ColorGrid background.
        ''' </summary>
        Friend ReadOnly Property FormBg1() As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(GetType(Resources).Assembly.GetManifestResourceStream("MyControls.FormBg1.png"))
            End Get
        End Property
    End Module

End Namespace
