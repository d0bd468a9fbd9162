''' <summary>
''' Turns an Image into the IPictureDisp that Office command bars and the ribbon take. AxHost holds
''' the conversion as a protected member, so this class inherits it only to reach that member.
''' </summary>
Public Class PictureConverter
    Inherits System.Windows.Forms.AxHost

    Private Sub New()
        MyBase.New(String.Empty)
    End Sub

    Public Shared Function ImageToPictureDisp(ByVal image As System.Drawing.Image) As stdole.IPictureDisp
        Return CType(GetIPictureDispFromPicture(image), stdole.IPictureDisp)
    End Function

End Class
