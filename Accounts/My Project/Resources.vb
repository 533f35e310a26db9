Namespace My.Resources
    ''' <summary>
    ''' The images of the buttons, embedded from Resources\*.png (placeholders). Reached as
    ''' My.Resources.X and My.Resources.Resources.X.
    ''' </summary>
    Friend Module Resources
        ''' <summary>
        ''' Builds an image from the PNG embedded in this assembly under "Accounts.Resources." plus
        ''' the given name plus ".png", so "Add1" reads "Accounts.Resources.Add1.png". Each call
        ''' opens the resource stream again and returns a new Bitmap. If no resource has that exact
        ''' name, GetManifestResourceStream gives Nothing and the Bitmap constructor throws.
        ''' </summary>
        Private Function GetImage(ByVal name As String) As Bitmap
            Return New Bitmap(GetType(Resources).Assembly.GetManifestResourceStream("Accounts.Resources." & name & ".png"))
        End Function

        ''' <summary>
        ''' The name passed to GetImage must match the file name exactly, leading underscore and
        ''' letter case included. Renaming the property is harmless, but renaming the embedded file
        ''' breaks the lookup.
        ''' </summary>
        Friend ReadOnly Property _imports() As Bitmap
            Get
                Return GetImage("_imports")
            End Get
        End Property

        Friend ReadOnly Property Add1() As Bitmap
            Get
                Return GetImage("Add1")
            End Get
        End Property

        Friend ReadOnly Property cross() As Bitmap
            Get
                Return GetImage("cross")
            End Get
        End Property

        Friend ReadOnly Property data24() As Bitmap
            Get
                Return GetImage("data24")
            End Get
        End Property

        Friend ReadOnly Property Delete1() As Bitmap
            Get
                Return GetImage("Delete1")
            End Get
        End Property

        Friend ReadOnly Property disk() As Bitmap
            Get
                Return GetImage("disk")
            End Get
        End Property

        ''' <summary>
        ''' Every read of a property like this one yields a separate Bitmap, so a screen that reads
        ''' Edit for several buttons holds several copies.
        ''' </summary>
        Friend ReadOnly Property Edit() As Bitmap
            Get
                Return GetImage("Edit")
            End Get
        End Property

        Friend ReadOnly Property Exit11() As Bitmap
            Get
                Return GetImage("Exit11")
            End Get
        End Property

        Friend ReadOnly Property exports() As Bitmap
            Get
                Return GetImage("exports")
            End Get
        End Property

        Friend ReadOnly Property forward() As Bitmap
            Get
                Return GetImage("forward")
            End Get
        End Property

        Friend ReadOnly Property magnifier_zoom() As Bitmap
            Get
                Return GetImage("magnifier_zoom")
            End Get
        End Property

        Friend ReadOnly Property printer() As Bitmap
            Get
                Return GetImage("printer")
            End Get
        End Property

        ''' <summary>
        ''' Like the other properties, this one has no caching: it reads the resource again each
        ''' time it is called.
        ''' </summary>
        Friend ReadOnly Property refresh_icon() As Bitmap
            Get
                Return GetImage("refresh_icon")
            End Get
        End Property
    End Module
End Namespace
