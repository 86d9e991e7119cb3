' Decides whether a user may use a GL account by counting rows in the account-security table, over
' the caller's connection and optional transaction. While the table is empty, every user has
' access to every account. Any GL number with no rows is also open to every user. Once a number
' has rows, only the user names listed with it pass.
Imports System.Data.SqlClient
Namespace Global.NorreLio.QuataRoController
Public Class clAcctSecurity


   Private cn As New SqlClient.SqlConnection
   ''' <summary>
   ''' Nothing by default, in which case the commands run outside any transaction.
   ''' </summary>
   Private Trans As SqlClient.SqlTransaction

   Public Sub New(Optional ByVal transaction As SqlTransaction = Nothing, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
      ' This subroutine loads the class
      '
      ' transaction: the transaction
      ' connection:  the connection

      '*************************************************************************

      cn = connection
      Trans = transaction
   End Sub

   ''' <summary>
   ''' Runs up to three COUNT queries in order and stops at the first one that settles the answer.
   ''' For example, with only the row (4010, "ann"), GLNumber "4010" and UserName "bob" give False,
   ''' while "5000" and "bob" give True. The connection is opened here only if it was not already
   ''' open, and the Finally block closes it again only in that case.
   ''' </summary>
   Friend Function GLAccountAccess(Optional ByVal GLNumber As String = "", Optional ByVal UserName As String = "") As Boolean
      Dim blnCNWasOpen As Boolean = False

      Try

         'Open the conection (if not open) to the database
         If cn.State <> ConnectionState.Open Then
            cn.Open()
         Else
            blnCNWasOpen = True
         End If

         'Declare and intialise database command
         Dim CountSc As Integer
         Dim SCount As New SqlClient.SqlCommand("SELECT COUNT(intGLNumber)" & _
                                              " FROM tblAccountsSec", cn, Trans)

         'Get the value from the database
         CountSc = SCount.ExecuteScalar

         If CountSc = 0 Then
            Return True
         End If


         ' With both arguments empty and a non-empty table the answer is False; if only one
         ' argument is empty, the checks below still run.
         If GLNumber = "" And UserName = "" Then
            Return False
         End If

         Dim COUNT As Integer
         Dim CountCommand As New SqlClient.SqlCommand("SELECT COUNT(strUserName)" & _
                                                       " FROM tblAccountsSec" & _
                                                       " WHERE intGLNumber = @SQAcctNumber", cn, Trans)
         CountCommand.Parameters.AddWithValue("@SQAcctNumber", GLNumber)

         'Get the value from the database
         COUNT = CountCommand.ExecuteScalar

         If COUNT > 0 Then

            Dim cmSelect As New SqlClient.SqlCommand("SELECT COUNT(intGLNumber)" & _
                                                       " FROM tblAccountsSec" & _
                                                       " WHERE intGLNumber = @SQGLNumber" & _
                                                       " AND strUserName = @SQUserName", cn, Trans)
            cmSelect.Parameters.AddWithValue("@SQGLNumber", GLNumber)
            cmSelect.Parameters.AddWithValue("@SQUserName", UserName)
            'Get the value from the database
            COUNT = cmSelect.ExecuteScalar

            If COUNT > 0 Then
               Return True
            Else
               Return False
            End If

         Else
            Return True
         End If
      Catch ex As Exception
         Throw ex
      Finally
         Try
            If blnCNWasOpen = False AndAlso cn.State <> ConnectionState.Closed Then
               cn.Close()
            End If
         Catch
         End Try
      End Try
   End Function

End Class
End Namespace
