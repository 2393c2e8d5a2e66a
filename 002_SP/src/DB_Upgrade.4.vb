Imports System.Data.SqlClient

Partial Public Class DB_Upgrade
    Inherits System.Windows.Forms.Form

#Region "drop view"

    Public Sub DROP_VIEW()

        Try
            Dim cmd = New SqlCommand
            With cmd

            End With

        Catch ex As Exception

        End Try

    End Sub

#End Region
End Class
