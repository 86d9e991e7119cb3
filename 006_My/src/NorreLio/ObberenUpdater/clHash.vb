Imports System.Security.Cryptography
Imports System.Text
Imports System.Web

Namespace NorreLio.ObberenUpdater

'***************************************************************************
'* This class takes a string as input (the password), and returns the hashes.
'*
'* Hashes supported: MD5, SHA-160, SHA-384, SHA-512
'***************************************************************************

Friend Class clHash

#Region "Enumerations"

  '***************************************************************************
  '*  PUBLIC ENUMERATIONS
  '***************************************************************************	

  'Hashing algoritms
  Friend Enum GenOp
    ''' <summary>
    ''' An integer cast to GenOp selects by these numbers, so renumbering changes the algorithm it
    ''' picks.
    ''' </summary>
    ghdoMD5 = 0
    ghdoSHA160 = 1
    ghdoSHA384 = 2
    ghdoSHA512 = 3
  End Enum

#End Region

#Region "Public Functions"

  '*********************************************************************
  '* PROCEDURE : Compute
  '* ACTION    : Compute the Cryptography Hash 
  '* PARAMS    : String - the source/key to use to compute the hash
  '*             GenOp  - the hashing algorithm to use
  '* RETURNS   : String - hash string
  '*********************************************************************
  Friend Function Compute(ByVal strSource As String, ByVal cryMethod As clHash.GenOp) As String

    'Initialise the work variables
    Dim strReturn As String = String.Empty 'return string (Base64)
    Dim utf8Bytes As Byte() 'Actual bytes to hash        
    ' UnicodeEncoding is UTF-16 little-endian, so each character hashes as two bytes. Switching to
    ' another encoding changes every hash.
    Dim utf8Enc As New UnicodeEncoding() 'Encode in UTF
    utf8Bytes = utf8Enc.GetBytes(strSource) 'Get the bytes

    'Compute
    Dim byteReturn As Byte()
    'Use the appropriate algorithm
    Select Case cryMethod
      Case GenOp.ghdoMD5 ' MD5 Hashing Provider

        Dim objMD5 As New MD5CryptoServiceProvider()
        byteReturn = objMD5.ComputeHash(utf8Bytes)

      Case GenOp.ghdoSHA160 ' SHA-160 Hashing Provider

        Dim objSHA As New SHA1CryptoServiceProvider()
        byteReturn = objSHA.ComputeHash(utf8Bytes)

      Case GenOp.ghdoSHA384

        Dim objSHA As New SHA384Managed
        byteReturn = objSHA.ComputeHash(utf8Bytes)

      Case GenOp.ghdoSHA512

        Dim objSHA As New SHA512Managed
        byteReturn = objSHA.ComputeHash(utf8Bytes)

      ' Any other value leaves byteReturn as Nothing, and Convert.ToBase64String then throws
      ' ArgumentNullException.
      Case Else

        byteReturn = Nothing

    End Select
    'Represent in Base 64
    strReturn = Convert.ToBase64String(byteReturn)

    ' Base64 lengths: MD5's 16 bytes give 24 characters, SHA-1's 20 give 28, SHA-384's 48 give 64
    ' and SHA-512's 64 give 88.
    Return strReturn 'Return result

  End Function

#End Region

End Class
End Namespace
