' Tells a REST service that a container was used at this stacker, and asks it whether it was, with
' both calls addressed as ContainerUsed/{stacker ID}/{container ID}. Both shared methods build a
' new RestClient from the configured base URL. When that URL is blank, they do nothing or return
' False. Dispose only sets a flag.
Imports System.Net
Imports RestSharp

Public Class ContainerUsed : Implements IDisposable

    Public Sub New()

    End Sub

    Public Shared Sub SetContainerUsed(ByVal sContainerID As String)

        If My.Settings.AbgleichRestUrl.Trim.Length > 0 Then

            Dim restClient = New RestClient(My.Settings.AbgleichRestUrl)

            ' POST /ContainerUsed/Stacker/Container API and get a result back
            Dim PostReq = New RestRequest("ContainerUsed/{Stacker}/{ContainerID}", Method.POST)
            PostReq.AddUrlSegment("Stacker", My.Settings.StackerID)
            PostReq.AddUrlSegment("ContainerID", sContainerID)
            ' The response is discarded, so a failed or rejected post is not reported to the
            ' caller.
            restClient.Execute(PostReq)

        End If

    End Sub


    Public Shared Function GetContainerUsed(ByVal sContainerID As String) As Boolean

        If My.Settings.AbgleichRestUrl.Trim.Length > 0 Then

            Dim restClient = New RestClient(My.Settings.AbgleichRestUrl)

            ' Get /ContainerUsed/Stacker/Container API and get a result back
            Dim GetReq = New RestRequest("ContainerUsed/{Stacker}/{ContainerID}", Method.GET)
            GetReq.AddUrlSegment("Stacker", My.Settings.StackerID)
            GetReq.AddUrlSegment("ContainerID", sContainerID)

            Dim response As IRestResponse = restClient.Execute(GetReq)

            If response.StatusCode = HttpStatusCode.OK Then

                ' CDbl throws on a body that is not numeric, and that exception reaches the
                ' caller. A body of "1" gives True, and any other number gives False.
                If CDbl(response.Content) = 1 Then

                    Return True

                End If

            End If

        End If

        Return False

    End Function


#Region "IDisposable Support"
    Private disposedValue As Boolean ' Dient zur Erkennung redundanter Aufrufe.

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then

        End If
        Me.disposedValue = True
    End Sub

    ' Dieser Code wird von Visual Basic hinzugefügt, um das Dispose-Muster richtig zu implementieren.
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
    End Sub
#End Region

End Class
