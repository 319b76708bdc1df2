' Stand-in for the LoadingCircle control (MRG.Controls.UI) that frmWarten shows, outside code that
' can't be had; compiled into the program. It draws NumberSpoke spokes between InnerCircleRadius
' and OuterCircleRadius in Color, SpokeThickness wide, and turns one step every RotationSpeed ms
' while Active.
Namespace MRG.Controls.UI

    Public Class LoadingCircle : Inherits Control

        Public Enum StylePresets
            MacOSX
        End Enum

        Private WithEvents Zeitgeber As New Timer
        Private _Schritt As Integer

        Public Property Color As Drawing.Color = Drawing.Color.DarkGray
        Public Property InnerCircleRadius As Integer = 5
        Public Property OuterCircleRadius As Integer = 11
        Public Property NumberSpoke As Integer = 12
        Public Property SpokeThickness As Integer = 2

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.SupportsTransparentBackColor, True)
            Zeitgeber.Interval = 80
        End Sub

        Public Property Active As Boolean
            Get
                Return Zeitgeber.Enabled
            End Get
            Set(value As Boolean)
                Zeitgeber.Enabled = value
            End Set
        End Property

        Public Property RotationSpeed As Integer
            Get
                Return Zeitgeber.Interval
            End Get
            Set(value As Integer)
                Zeitgeber.Interval = Math.Max(1, value)
            End Set
        End Property

        ''' <summary>
        ''' MacOSX: 12 thin spokes between radius 5 and 11.
        ''' </summary>
        Public WriteOnly Property StylePreset As StylePresets
            Set(value As StylePresets)
                NumberSpoke = 12
                SpokeThickness = 2
                InnerCircleRadius = 5
                OuterCircleRadius = 11
            End Set
        End Property

        Private Sub Zeitgeber_Tick(sender As Object, e As EventArgs) Handles Zeitgeber.Tick
            _Schritt = (_Schritt + 1) Mod Math.Max(1, NumberSpoke)
            Invalidate()
        End Sub

        ''' <summary>
        ''' The spoke at the current step is drawn fully, the ones behind it ever paler.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If NumberSpoke <= 0 Then Exit Sub
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim Mitte As New PointF(Width / 2.0F, Height / 2.0F)
            For i As Integer = 0 To NumberSpoke - 1
                Dim Winkel = 2 * Math.PI * ((_Schritt - i + NumberSpoke) Mod NumberSpoke) / NumberSpoke
                Dim Alpha = CInt(255 * (NumberSpoke - i) / NumberSpoke)
                Using Stift As New Pen(Drawing.Color.FromArgb(Alpha, Color), SpokeThickness)
                    Stift.StartCap = Drawing2D.LineCap.Round
                    Stift.EndCap = Drawing2D.LineCap.Round
                    e.Graphics.DrawLine(Stift, Mitte.X + CSng(InnerCircleRadius * Math.Cos(Winkel)), Mitte.Y + CSng(InnerCircleRadius * Math.Sin(Winkel)),
                                        Mitte.X + CSng(OuterCircleRadius * Math.Cos(Winkel)), Mitte.Y + CSng(OuterCircleRadius * Math.Sin(Winkel)))
                End Using
            Next
        End Sub
    End Class
End Namespace
