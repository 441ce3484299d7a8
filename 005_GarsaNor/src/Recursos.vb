Option Strict On
Imports System.Drawing

''' <summary>
''' Each function returns a My.Resources property directly, and with Option Strict On every resource
''' must already be typed as the declared Bitmap or Icon.
''' </summary>
Public Module Recursos
    ''' <summary>
    ''' Imagen del logotipo NortaRa.NET
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ObtenerImagen() As Bitmap
        Return My.Resources.logo_nortara
    End Function

    ''' <summary>
    ''' imgAdd, imgDel and imgRes return the add, delete and restore images from the table toolbar
    ''' resource set.
    ''' </summary>
    Public Function imgAdd() As Bitmap
        Return My.Resources.tabletoolbar_add
    End Function
    Public Function imgDel() As Bitmap
        Return My.Resources.tabletoolbar_delete
    End Function
    Public Function imgRes() As Bitmap
        Return My.Resources.tabletoolbar_restore
    End Function
    Public Function imgWeb() As Bitmap
        Return My.Resources.Globe1
    End Function


    ''' <summary>
    ''' imgdes returns the grey shield and imghab the green one.
    ''' </summary>
    Public Function imgdes() As Bitmap
        Return My.Resources.Shield_Grey
    End Function
    Public Function imghab() As Bitmap
        Return My.Resources.Shield_Green
    End Function

    ''' <summary>
    ''' Icono de la aplicación
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ObtenerIcono() As Icon
        ' This is the only member that returns an Icon rather than a Bitmap.
        Return My.Resources.nortara1
    End Function

End Module
