Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class for the images in Resources.resx.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("afe_decrypt.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Private Function Image(Name As String) As System.Drawing.Bitmap
            Return CType(ResourceManager.GetObject(Name), System.Drawing.Bitmap)
        End Function

        Friend ReadOnly Property selected() As System.Drawing.Bitmap
            Get
                Return Image("selected")
            End Get
        End Property

        Friend ReadOnly Property deselected() As System.Drawing.Bitmap
            Get
                Return Image("deselected")
            End Get
        End Property

        Friend ReadOnly Property _1380239282_stock_form_checkbox() As System.Drawing.Bitmap
            Get
                Return Image("_1380239282_stock_form_checkbox")
            End Get
        End Property

        Friend ReadOnly Property _pbWarning_Image() As System.Drawing.Bitmap
            Get
                Return Image("_pbWarning_Image")
            End Get
        End Property

        Friend ReadOnly Property _1380239304_gtk_dialog_error() As System.Drawing.Bitmap
            Get
                Return Image("_1380239304_gtk_dialog_error")
            End Get
        End Property
    End Module
End Namespace
