' Stand-in for the Flash Player ActiveX control (AxShockwaveFlashObjects.AxShockwaveFlash): there is no COM
' here, so this plain control keeps no OCX state and Play shows the movie's file name in place of the movie.
Namespace Global.AxShockwaveFlashObjects
    Public Class AxShockwaveFlash
        Inherits Label
        Implements System.ComponentModel.ISupportInitialize

        Public Property OcxState As AxHost.State
        Public Property Movie As String

        Public Sub Play()
            Text = IO.Path.GetFileName(Movie)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
