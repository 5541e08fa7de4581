Namespace My.Resources
''' <summary>
''' The project's resource file is not part of it: the images are blank placeholders of one plain
''' colour, and the numbered strings are hidden lookups that return Nothing.
''' </summary>
<Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
Friend Module Resources
    Private ReadOnly _images As New Dictionary(Of String, System.Drawing.Bitmap)

    Private Function Placeholder(ByVal name As String, ByVal width As Integer, ByVal height As Integer) As System.Drawing.Bitmap
        SyncLock _images
            If Not _images.ContainsKey(name) Then
                Dim bmp As New System.Drawing.Bitmap(width, height)
                Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp)
                    g.Clear(System.Drawing.Color.LightGray)
                End Using
                _images(name) = bmp
            End If
            Return _images(name)
        End SyncLock
    End Function

    Friend ReadOnly Property Company_Splash As System.Drawing.Bitmap
        Get
            Return Placeholder("Company_Splash", 480, 320)
        End Get
    End Property
    Friend ReadOnly Property logo As System.Drawing.Bitmap
        Get
            Return Placeholder("logo", 64, 64)
        End Get
    End Property
    Friend ReadOnly Property Wait As System.Drawing.Bitmap
        Get
            Return Placeholder("Wait", 32, 32)
        End Get
    End Property
    Friend ReadOnly Property Close As System.Drawing.Bitmap
        Get
            Return Placeholder("Close", 16, 16)
        End Get
    End Property
    Friend ReadOnly Property NoError As System.Drawing.Bitmap
        Get
            Return Placeholder("NoError", 16, 16)
        End Get
    End Property
    Friend ReadOnly Property delete As System.Drawing.Bitmap
        Get
            Return Placeholder("delete", 16, 16)
        End Get
    End Property
    Friend ReadOnly Property re As System.Drawing.Bitmap
        Get
            Return Placeholder("re", 16, 16)
        End Get
    End Property

    Friend ReadOnly Property _325 As String
        Get
            Return Nothing
        End Get
    End Property
    Friend ReadOnly Property _361 As String
        Get
            Return Nothing
        End Get
    End Property
    Friend ReadOnly Property _362 As String
        Get
            Return Nothing
        End Get
    End Property
    Friend ReadOnly Property _415 As String
        Get
            Return Nothing
        End Get
    End Property
End Module
End Namespace
