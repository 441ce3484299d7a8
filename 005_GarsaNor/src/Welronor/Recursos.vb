Imports System.Drawing
Namespace Welronor
''' <summary>
''' My.Resources is Friend, so these wrappers are how code outside this library reaches the embedded
''' images and icon.
''' </summary>
Public Module Recursos
    ''' <summary>
    ''' Returns the embedded logo bitmap from the logo_nortara resource.
    ''' </summary>
    Public Function ObtenerImagen() As System.Drawing.Bitmap
        Return My.Resources.logo_nortara
    End Function

    ''' <summary>
    ''' Each table toolbar image (add, delete, restore) has its own function, here and in the next
    ''' two.
    ''' </summary>
    Public Function imgAdd() As System.Drawing.Bitmap
        Return My.Resources.tabletoolbar_add
    End Function

    Public Function imgDel() As System.Drawing.Bitmap
        Return My.Resources.tabletoolbar_delete
    End Function

    Public Function imgRes() As System.Drawing.Bitmap
        Return My.Resources.tabletoolbar_restore
    End Function

    ''' <summary>
    ''' Returns the Globe1 resource image.
    ''' </summary>
    Public Function imgWeb() As System.Drawing.Bitmap
        Return My.Resources.Globe1
    End Function

    ''' <summary>
    ''' Returns the grey shield image, while imghab below returns the green one.
    ''' </summary>
    Public Function imgdes() As System.Drawing.Bitmap
        Return My.Resources.Shield_Grey
    End Function

    Public Function imghab() As System.Drawing.Bitmap
        Return My.Resources.Shield_Green
    End Function

    ''' <summary>
    ''' The only member that returns an Icon instead of a Bitmap, read from the telvoro resource.
    ''' </summary>
    Public Function ObtenerIcono() As System.Drawing.Icon
        Return My.Resources.telvoro
    End Function

End Module
End Namespace
