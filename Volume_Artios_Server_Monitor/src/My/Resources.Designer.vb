Option Strict On
Option Explicit On


Namespace My.Resources

    ''' <summary>Texts of Resources\Resources.resx.</summary>
    Friend Module Resources

        Private ReadOnly resourceMan As New Global.System.Resources.ResourceManager("Resources", GetType(Resources).Assembly)

        ''' <summary>Revision of the product, a whole number as text.</summary>
        Friend ReadOnly Property Revision() As String
            Get
                Return resourceMan.GetString("Revision")
            End Get
        End Property
    End Module

    ''' <summary>Images of Resources\Images.resx.</summary>
    Friend Module Images

        Private ReadOnly resourceMan As New Global.System.Resources.ResourceManager("Images", GetType(Images).Assembly)

        Friend ReadOnly Property vasm64() As Global.System.Drawing.Bitmap
            Get
                Return CType(resourceMan.GetObject("vasm64"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
