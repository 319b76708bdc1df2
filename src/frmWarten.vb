''' <summary>
''' Configures the loading circle's inner and outer radius, spoke count and rotation speed when this
''' wait form loads.
''' </summary>
Public Class frmWarten

    Private Sub frmWarten_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LoadingCircle1.InnerCircleRadius = 15

        LoadingCircle1.OuterCircleRadius = 25
        LoadingCircle1.NumberSpoke = 20
        LoadingCircle1.RotationSpeed = 75

    End Sub

End Class
