''' <summary>
''' Describes one grid column by name, visibility, width, header text and order. The parameterless
''' constructor lets XmlSerializer rebuild instances. The other constructor stores the given name
''' and fills title, width and visibility by matching the trimmed, upper-cased name against a fixed
''' set of column names. A name outside that set, such as "colKennzeichen", keeps Visible False,
''' Width 0 and Titel Nothing. Only colContainer, colStellplatz, colZiel, colWiegen and colKunde
''' start visible. Reihenfolge is never set here and stays 0 unless a caller or deserialization sets
''' it. Passing Nothing as the name throws at Trim.
''' </summary>
<Serializable()> _
Public Class clsSpalte

    Public Sub New()
    End Sub

    Public Property SpaltenName As String
    Public Property Visible As Boolean
    Public Property Width As Integer
    Public Property Titel As String
    Public Property Reihenfolge As Integer

    Public Sub New(Spalte As String)

        Me.SpaltenName = Spalte

        Select Case Spalte.Trim.ToUpper

            Case "colID".Trim.ToUpper
                Me.Visible = False
                Me.Titel = "ID"
                Me.Width = 50
            Case "colFremdId".Trim.ToUpper
                Me.Visible = False
                Me.Titel = "Referenz ID"
                Me.Width = 100
            Case "colReferenz".Trim.ToUpper
                Me.Visible = False
                Me.Titel = "Referenz"
                Me.Width = 100
            Case "colReeder".Trim.ToUpper
                Me.Visible = False
                Me.Titel = "Reeder"
                Me.Width = 100
            Case "colContainer".Trim.ToUpper
                Me.Visible = True
                Me.Titel = "Container-ID / Typ"
                Me.Width = 350
            Case "colContianerTyp".Trim.ToUpper
                Me.Visible = False
                Me.Titel = "Typ"
                Me.Width = 50
            Case "colStellplatz".Trim.ToUpper
                Me.Visible = True
                Me.Titel = "Von Platz / Reeder"
                Me.Width = 250
            Case "colZiel".Trim.ToUpper
                Me.Visible = True
                Me.Titel = "Auf Platz "
                Me.Width = 250
            Case "colWiegen".Trim.ToUpper
                Me.Visible = True
                Me.Titel = "Wiegen"
                Me.Width = 200
            Case "colGewichtSoll".Trim.ToUpper
                Me.Visible = False
                Me.Titel = "Gewicht Soll"
                Me.Width = 100
            Case "colKunde".Trim.ToUpper
                Me.Visible = True
                Me.Titel = "Kunde"
                Me.Width = 200

        End Select

    End Sub


End Class
