''' <summary>
''' Loads a user's Code and Name from the Userliste table, either directly by row ID or by first
''' looking up the ID that belongs to a code.
''' </summary>
Public Class LogInData

    Private _Code As String
    Private _Name As String

    Public Property Code As String
        Get
            Return _Code
        End Get
        Set(value As String)
            _Code = value
        End Set
    End Property

    Public Property Name As String
        Get
            Return _Name
        End Get
        Set(value As String)
            _Name = value
        End Set
    End Property

    Public Sub LoadByID(iID As Integer)

        ' Both are cleared first, so an unknown ID leaves them as "" rather than holding values
        ' from an earlier load.
        Me.Code = ""
        Me.Name = ""
        Using Datenbank As New SQLite.clsSqLite

            Dim CMDValues As New Dictionary(Of String, Object)

            CMDValues.Add("@ID", iID)
            Datenbank.ExecuteWithParametersAsDatareader("SELECT Code, Name from Userliste WHERE ID = @ID", CMDValues)
            If Datenbank.DataReader.Read Then
                Me.Code = CStr(Datenbank.DataReader("Code"))
                Me.Name = CStr(Datenbank.DataReader("Name"))
            End If
        End Using
    End Sub

    ''' <summary>
    ''' An unknown code changes nothing, not even clearing Code and Name; a match calls LoadByID,
    ''' which opens its own database object while this reader is still open.
    ''' </summary>
    Public Sub LoadByCode(sCode As String)
        Using Datenbank As New SQLite.clsSqLite

            Dim CMDValues As New Dictionary(Of String, Object)

            CMDValues.Add("@Code", sCode)
            Datenbank.ExecuteWithParametersAsDatareader("SELECT ID from Userliste WHERE Code = @Code", CMDValues)
            If Datenbank.DataReader.Read Then
                Me.LoadByID(CInt(Datenbank.DataReader("ID")))
            End If
        End Using

    End Sub
End Class
