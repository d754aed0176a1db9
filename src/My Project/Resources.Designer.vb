Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("MoistRoom2.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Private Function Image(ByVal name As String) As Global.System.Drawing.Bitmap
            Return CType(ResourceManager.GetObject(name), Global.System.Drawing.Bitmap)
        End Function

        Friend ReadOnly Property INCOMING() As Global.System.Drawing.Bitmap
            Get
                Return Image("INCOMING")
            End Get
        End Property

        Friend ReadOnly Property open2() As Global.System.Drawing.Bitmap
            Get
                Return Image("open2")
            End Get
        End Property

        Friend ReadOnly Property new3() As Global.System.Drawing.Bitmap
            Get
                Return Image("new3")
            End Get
        End Property

        Friend ReadOnly Property check2() As Global.System.Drawing.Bitmap
            Get
                Return Image("check2")
            End Get
        End Property

        Friend ReadOnly Property check3() As Global.System.Drawing.Bitmap
            Get
                Return Image("check3")
            End Get
        End Property

        Friend ReadOnly Property utility() As Global.System.Drawing.Bitmap
            Get
                Return Image("utility")
            End Get
        End Property

        Friend ReadOnly Property question() As Global.System.Drawing.Bitmap
            Get
                Return Image("question")
            End Get
        End Property
    End Module
End Namespace
