' Loads the general-ledger account legend once, when the object is built, from a join of the
' legend and account-type tables. It then answers questions about account numbers only from that
' in-memory list. Each legend row maps an account type code to an inclusive range of GL numbers.
' The lookup methods reduce an account string to its leading integer, the part before the first
' hyphen, and scan the list in load order. Where ranges overlap, the earliest loaded row decides.
Imports NorreLio.Obberen.Common.Settings

Namespace Global.NorreLio.QuataRoController

   ''' <summary>
   ''' One legend row: an account type code, the inclusive GL range assigned to it, and the type's
   ''' description from the account-type table.
   ''' </summary>
   Public Class clAccountLegend
      Public AccType As Integer
      Public GLNumberFrom As Integer
      Public GLNumberTo As Integer
      Public AccTypeDesc As String
   End Class

   Class clAcctLegend
      Inherits System.Collections.CollectionBase

      Private cn As New SqlClient.SqlConnection

      ''' <summary>
      ''' Fills the collection with every joined legend row, using the caller's connection. The
      ''' connection is opened here only if it was not already open, and the Finally block closes it
      ''' again only in that case, so a connection the caller already had open, and any transaction
      ''' on it, stays usable afterwards.
      ''' </summary>
      Public Sub New(ByVal blnTrans As Boolean, ByVal Trans As SqlClient.SqlTransaction, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
         ' This subroutine loads the class
         '
         ' blnTrans: determines if a transaction is used
         ' trans:    the transaction

         '**************************************************************************

         cn = connection
         Dim blnCNWasOpen As Boolean = False
         Try

            'Open the conection (if not open) to the database
            If cn.State <> ConnectionState.Open Then
               cn.Open()
            Else
               blnCNWasOpen = True
            End If

            'Declare and intialise database command
            Dim cmSelect As New SqlClient.SqlCommand
            cmSelect.Connection = cn
            If blnTrans Then
               ' SqlClient refuses to run a command on a connection with a pending local
               ' transaction unless that transaction is attached, so callers inside a transaction
               ' must pass blnTrans as True.
               cmSelect.Transaction = Trans
            End If

            'SQL string
            cmSelect.CommandText = "SELECT tblAccountsLegend.intAccType, " & _
                                   "tblAccountsLegend.intGLNumberFrom, " & _
                                   "tblAccountsLegend.intGLNumberTo, " & _
                                   "tblAccountType.strAcctType " & _
                                   "FROM tblAccountType INNER JOIN tblAccountsLegend " & _
                                   "ON tblAccountType.intAcctTypeID = tblAccountsLegend.intAccType"

            'Declare and initialise database reader
            Using drReader As SqlClient.SqlDataReader = cmSelect.ExecuteReader

               'Read values
               Do While drReader.Read

                  'Instantiate a new legend line and add it to this collection
                  Dim dcClient As New clAccountLegend

                  ' Columns are read by position in SELECT order (type code, range start, range
                  ' end, type description), and each value is converted implicitly to the field's
                  ' type.
                  dcClient.AccType = drReader.Item(0)
                  dcClient.GLNumberFrom = drReader.Item(1)
                  dcClient.GLNumberTo = drReader.Item(2)
                  dcClient.AccTypeDesc = drReader.Item(3)

                  Me.InnerList.Add(dcClient)

               Loop

               'Close data reader
               drReader.Close()

            End Using

         Catch ex As Exception

            Throw ex

         Finally

            Try

               ' Any error from closing is swallowed so that it cannot replace an exception raised
               ' while loading.
               If blnCNWasOpen = False AndAlso cn.State <> ConnectionState.Closed Then
                  cn.Close()
               End If

            Catch

            End Try

         End Try
      End Sub

      Default Public Overloads ReadOnly Property AccTypeLine(ByVal Index As Integer) As clAccountLegend
         Get
            ' This subroutine returns a column

            '*************************************************************************

            Return Me.InnerList(Index)
         End Get
      End Property

      ''' <summary>
      ''' Returns the first legend row whose type code equals AccountType, with both compared as
      ''' their decimal strings, or Nothing when no row matches. If one type has several ranges,
      ''' only the earliest loaded row is returned.
      ''' </summary>
      Public ReadOnly Property AccType(ByVal AccountType As Integer) As clAccountLegend
         Get
            ' This subroutine returns a column

            '*************************************************************************

            For lngCounter As Integer = 0 To Me.InnerList.Count - 1
               Dim dcColumn As clAccountLegend = Me.InnerList(lngCounter)
               If StrComp(CStr(dcColumn.AccType), CStr(AccountType), CompareMethod.Text) = 0 Then
                  Return dcColumn
               End If
            Next

            Return Nothing

         End Get
      End Property

      ''' <summary>
      ''' True only when some row has the given type and a range containing the account's leading
      ''' number, with both bounds inclusive. For example, "1500-01" with type 2 and a row
      ''' 2:1000–1999 yields 1500 and True. An empty or Nothing account string skips the check, and
      ''' the function falls off its end, returning False.
      ''' </summary>
      Public Function IsCorrectAccount(ByVal AccountNumber As String, ByVal AccountType As Integer) As Boolean


         If String.IsNullOrEmpty(AccountNumber) = False Then

            Dim AcctNumber As Integer = 0

            ' Only the text before the first hyphen counts; a string with no hyphen must convert
            ' entirely with CInt.
            If AccountNumber.Contains("-") Then
               AcctNumber = AccountNumber.Split("-"c)(0)
            Else
               AcctNumber = CInt(AccountNumber)
            End If

            For lngCounter As Integer = 0 To Me.InnerList.Count - 1
               Dim dcColumn As clAccountLegend = Me.InnerList(lngCounter)
               'Matching AccType
               If dcColumn.AccType = AccountType Then
                  If AcctNumber >= dcColumn.GLNumberFrom And AcctNumber <= dcColumn.GLNumberTo Then
                     Return True
                  End If

               End If
            Next

            Return False
         End If

      End Function

      ''' <summary>
      ''' Maps the first range containing the account's leading number to a PL_AccountType using
      ''' type codes 1 to 5. If no range matches, or the matching rows carry other codes, the
      ''' function ends without a Return and gives the enum's default value.
      ''' </summary>
      Public Function AccountType(ByVal AccountNumber As String) As mEnums.PL_AccountType

         Dim AcctNumber As Integer = 0

         If AccountNumber.Contains("-") Then
            AcctNumber = AccountNumber.Split("-"c)(0)
         Else
            AcctNumber = CInt(AccountNumber)
         End If

         For lngCounter As Integer = 0 To Me.InnerList.Count - 1
            Dim dcColumn As clAccountLegend = Me.InnerList(lngCounter)
            'Matching AccType
            If AcctNumber >= dcColumn.GLNumberFrom And AcctNumber <= dcColumn.GLNumberTo Then
               Select Case dcColumn.AccType
                  Case 1
                     Return mEnums.PL_AccountType.OperatingIncome
                  Case 2
                     Return mEnums.PL_AccountType.Asset
                  Case 3
                     Return mEnums.PL_AccountType.Liability
                  Case 4
                     Return mEnums.PL_AccountType.Equity
                  Case 5
                     Return mEnums.PL_AccountType.OperatingExpense
               End Select

            End If
         Next


      End Function

      ''' <summary>
      ''' Uses the same range lookup as AccountType, but returns True for type codes 2, 3 and 4 and
      ''' False for 1 and 5. An unknown code on a matching row throws ArgumentException, and an
      ''' account outside every range returns the Boolean default, False.
      ''' </summary>
      Public Function IsCreditAccountType(ByVal AccountNumber As String) As Boolean

         Dim AcctNumber As Integer = 0

         If AccountNumber.Contains("-") Then
            AcctNumber = AccountNumber.Split("-"c)(0)
         Else
            AcctNumber = CInt(AccountNumber)
         End If

         For lngCounter As Integer = 0 To Me.InnerList.Count - 1
            Dim dcColumn As clAccountLegend = Me.InnerList(lngCounter)
            'Matching AccType
            If AcctNumber >= dcColumn.GLNumberFrom And AcctNumber <= dcColumn.GLNumberTo Then

               Select Case dcColumn.AccType

                  Case 1 ' Operating Income
                     Return False

                  Case 2 'Asset
                     Return True

                  Case 3 'Liability
                     Return True

                  Case 4 'Equity
                     Return True

                  Case 5 ' Operating Expense
                     Return False

                  Case Else
                     Throw New ArgumentException("GL Account class type could not be found.")

               End Select


            End If
         Next


      End Function

   End Class
End Namespace
