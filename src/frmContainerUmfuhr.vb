''' <summary>
''' A dialog that records moving a container to a new storage place. It takes a container ID, either
''' passed in or chosen through the frmTextEingaben picker, plus a target place, and then saves an
''' Umfuhr record. On load, an empty container ID opens the container picker straight away.
''' Confirming runs eingabeOK, which checks the ID against the Bestand table in SQLite and requires
''' a non-blank place before saving and closing. Keyboard shortcuts are routed to the four buttons
''' through PerformClick.
''' </summary>
Public Class frmContainerUmfuhr

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ContainerID As String, Optional bForce As Boolean = False)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        txtContainerID.Text = ContainerID
        ' Forced mode locks the container choice and cancel button, so Escape's PerformClick then
        ' has no effect.
        If bForce Then
            btnContainerSet.Enabled = False
            btnAbbruch.Enabled = False
        End If
    End Sub

    Private Sub btnBestaetigt_Click(sender As Object, e As EventArgs) Handles btnBestaetigt.Click


        If Me.eingabeOK Then
            Using oUmfuhr As New Umfuhr
                oUmfuhr.ContainerID = txtContainerID.Text
                oUmfuhr.Stellplatz = txtStellplatzZiel.Text.Trim
                oUmfuhr.Save()
            End Using
            Me.Close()
        End If

    End Sub

    Private Function eingabeOK() As Boolean
        With txtContainerID
            .BackColor = SystemColors.Window
            .ForeColor = SystemColors.WindowText
            ' AndAlso binds tighter than OrElse, so the length check of 11 applies only to an
            ' editable box, while the stock lookup runs even when the box is read-only.
            If Not .ReadOnly AndAlso txtContainerID.Text.Trim.Length <> 11 OrElse Not check_Container_im_Bestand(txtContainerID.Text) Then
                .BackColor = Color.Red
                .ForeColor = Color.White
                Return False
            End If
            '***Stellplatz
            With txtStellplatzZiel
                .BackColor = SystemColors.Window
                .ForeColor = SystemColors.WindowText
                ' A place of only spaces is rejected, matching the trimmed value that gets saved.
                If .Text.Trim.Length = 0 Then
                    .BackColor = Color.Red
                    .ForeColor = Color.White
                    Return False
                End If
            End With


            Return True


        End With


    End Function

    Private Sub btnAbbruch_Click(sender As Object, e As EventArgs) Handles btnAbbruch.Click
        Me.Close()
    End Sub

    Private Function check_Container_im_Bestand(sContainer As String) As Boolean
        check_Container_im_Bestand = False
        Using oSQLite As New SQLite.clsSqLite
            Dim dic As New Dictionary(Of String, Object)
            dic.Add("@ContainerID", sContainer)
            oSQLite.ExecuteWithParametersAsDatareader("select count(1) as Anzahl from Bestand where ContainerID like @ContainerID", dic)
            If oSQLite.DataReader.Read Then
                ' Only a count of exactly 1 passes, so no match or several LIKE matches both give
                ' False.
                If oSQLite.DataReader("Anzahl") = 1 Then
                    check_Container_im_Bestand = True
                End If
            End If
            oSQLite.DataReader.Close()
        End Using
    End Function


    Private Sub frmContainerUmfuhr_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            ' Each action has two keys, for example Back or F12 both confirm.
            Case Keys.Back, Keys.F12
                btnBestaetigt.PerformClick()
            Case Keys.Escape
                btnAbbruch.PerformClick()
            Case Keys.F4, Keys.D3
                btnStellplatz.PerformClick()
            Case Keys.F6, Keys.D5
                btnContainerSet.PerformClick()

        End Select

    End Sub

    Private Sub btnStellplatz_Click(sender As Object, e As EventArgs) Handles btnStellplatz.Click
        Dim bc1 As Color = Me.btnAbbruch.BackColor, bc2 As Color = Me.btnBestaetigt.BackColor
        ' In forced mode the cancel button stays disabled afterwards.
        Dim bAbbruch As Boolean = btnAbbruch.Enabled
        btnAbbruch.Enabled = False
        btnBestaetigt.Enabled = False
        btnAbbruch.BackColor = Color.Gray
        btnBestaetigt.BackColor = Color.Gray

        Using frm As New frmTextEingaben(frmTextEingaben.eTyp.Stellplatz, "", "", False, Nothing)
            ' The picker writes its result directly into this text box.
            frm.PlatzTextbox = txtStellplatzZiel
            frm.ShowDialog()
        End Using

        btnAbbruch.Enabled = bAbbruch
        ' Confirm is re-enabled unconditionally, unlike cancel, which gets back its earlier state.
        btnBestaetigt.Enabled = True
        btnAbbruch.BackColor = bc1
        btnBestaetigt.BackColor = bc2
    End Sub

    Private Sub btnContainerSet_Click(sender As Object, e As EventArgs) Handles btnContainerSet.Click
        Using frm As New frmTextEingaben(frmTextEingaben.eTyp.ContainerOnline, "", "", False, Nothing)
            frm.PlatzTextbox = txtContainerID
            frm.ShowDialog()
        End Using
    End Sub

    Private Sub frmContainerUmfuhr_Load(sender As Object, e As EventArgs) Handles Me.Load
        If txtContainerID.Text.Trim.Length = 0 Then
            Me.btnContainerSet.PerformClick()
        End If
    End Sub
End Class
