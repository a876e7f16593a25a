''' <summary>
''' Subclasses AxHost to reach its protected shared GetIPictureDispFromPicture, turning a
''' System.Drawing.Image into a COM IPictureDisp.
''' </summary>
Public Class imageConverter
    Inherits System.Windows.Forms.AxHost

    Public Sub New()
        MyBase.New(Nothing)
    End Sub

    Public Shared Function GetIPictureDispFromPicture(ByVal img As System.Drawing.Image) As stdole.IPictureDisp
        Return TryCast(System.Windows.Forms.AxHost.GetIPictureDispFromPicture(img), stdole.IPictureDisp)
    End Function

End Class
