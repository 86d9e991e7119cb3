#Region "Imports"
Imports System.IO
#End Region


Namespace Ralrario.Obberen.Common.Settings
    Partial Public Class clProdSet

#Region "Enums"
        ''' <summary>
        ''' Handles licensing for one product edition: it loads, checks, registers, renews and
        ''' removes the activation state kept in local XML files. The constructor loads a
        ''' per-edition GUID, creates and stores one if missing, and uses it as the key to encrypt
        ''' and decrypt the registration record. Registration and renewal calls go to the
        ''' ObberenWeb.PalladWeb5 service, and their results are written back through SavePROD and
        ''' SavePRODLease. CheckActivationValid runs at startup. It compares the stored disk serial
        ''' and key hash with the current machine. For lease-type keys it checks how old the last
        ''' successful renewal is, and may trigger uPerformReActivation before it decides. GUIDs
        ''' must be loaded before any record is read or saved, because every field is encrypted with
        ''' them.
        ''' </summary>
        Enum ObberenApplication
            Business2011 = 0
            Individual2011 = 1
            Enterprise2011 = 3
            RST2011 = 4
        End Enum
#End Region

#Region "Private Variables"
        ''' <summary>
        ''' Edition this instance serves; every Select Case that picks a file path or a service code
        ''' branches on it.
        ''' </summary>
        Private AppSettingFor As ObberenApplication
        ''' <summary>
        ''' Key for encrypting and decrypting the main registration record. GetGUID loads it, or
        ''' CreateGUID creates it, and the constructor fails if it stays empty.
        ''' </summary>
        Private AppGUID As String = ""
        ''' <summary>
        ''' Key for the lease record; it stays empty for editions other than Business2011 and
        ''' Enterprise2011, because GetGUIDLease exits early for them.
        ''' </summary>
        Private AppGUIDLease As String = ""
        Private ProductID As String = ""
        Private InstallKey As String = ""
        Private HDDSerial As String = ""
        Private CompanyName As String = ""
        ''' <summary>
        ''' Day of the last successful lease renewal; CheckActivationValid measures lease age from
        ''' it, and SavePRODLease persists it as a year-month-day string.
        ''' </summary>
        Private LeaseLastCheck As Date
        ''' <summary>
        ''' Consecutive failed lease renewals. Above 15, renewal is treated as failed outright and
        ''' registration is cleared.
        ''' </summary>
        Private LeaseErrorCount As Integer

#End Region

#Region "Public"

        ''' <summary>
        ''' Order matters: GetGUID and GetGUIDLease run first because GetPROD decrypts with AppGUID
        ''' and the lease data depends on AppGUIDLease; a GUID failure throws out of the
        ''' constructor.
        ''' </summary>
        Public Sub New(ByVal PalladApp As ObberenApplication)
            oEnc = New clEncryption
            Me.AppSettingFor = PalladApp
            GetGUID()
            GetGUIDLease()
            GetPROD()
            GetPRODLease()
        End Sub

        ''' <summary>
        ''' Classifies the key by its first four characters, compared case-insensitively: "3220"
        ''' means lease, "3022" means permanent, and any other prefix, including an empty key,
        ''' throws.
        ''' </summary>
        Private Function IsLeaseLicenseType() As Boolean
            Dim Temp As String
            Temp = ""
            Temp = Mid$(Me.InstallKey, 1, 4)
            If StrComp(Temp, "3022", vbTextCompare) = 0 Then Return False
            If StrComp(Temp, "3220", vbTextCompare) = 0 Then Return True
            Throw New Exception("Product Key is invalid.")
        End Function

        ''' <summary>
        ''' An empty InstallKey marks an unregistered or demo install, so the request is refused
        ''' before any service call.
        ''' </summary>
        Public Sub ChangeActPassword(ByVal OldPassword As String, ByVal NewPassword As String)

            If Len(Me.InstallKey) = 0 Then Throw New SoftwareActivationException("Cannot change activation password on demo versions.")

            Dim ws As New ObberenWeb.PalladWeb5
            Dim wp As New System.Net.WebProxy
            Dim ret As ObberenWeb.clRegister

            ' The proxy is given the current Windows user's credentials so the service call can
            ' pass an authenticating proxy.
            wp.Credentials = System.Net.CredentialCache.DefaultCredentials
            ws.Proxy = wp
            ret = ws.ChangeActPassword(Me.InstallKey, mPalladWeb.PalladVal(), mPalladWeb.PalladVal2(), OldPassword, NewPassword)

            ' The service reports failure in its result object rather than by throwing, so the
            ' message is turned into a SoftwareActivationException here.
            If ret.Success = False Then
                Throw New SoftwareActivationException(ret.ErrorMessage)
            End If

        End Sub

        ''' <summary>
        ''' Renews activation against the service on a weekly schedule; with no install key there is
        ''' nothing to renew. Any unhandled failure ends in ClearAllRegistrationInfo.
        ''' </summary>
        Public Sub uPerformReActivation(ByVal AppVersion As String)

            If Len(Me.InstallKey) = 0 Then
                Exit Sub
            End If

            Try

                ' IsLeaseLicenseType throws on an unknown key prefix, which the outer Catch turns
                ' into clearing registration.
                If IsLeaseLicenseType() = False Then
                    Try
                        ' Permanent keys are rechecked only on Tuesday from midnight through hour
                        ' 12, so a 12:45 start still qualifies and 13:00 does not.
                        If (Date.Today.DayOfWeek = DayOfWeek.Tuesday) And (Now.Hour <= 12) Then
                            Dim Ws As New ObberenWeb.PalladWeb5
                            Dim Wp As New System.Net.WebProxy
                            Dim ret As ObberenWeb.clRegister

                            Wp.Credentials = System.Net.CredentialCache.DefaultCredentials
                            Ws.Proxy = Wp
                            ret = Ws.ReActivation(Me.InstallKey, Me.HDDSerial, Me.ProductID, mPalladWeb.PalladVal(), mPalladWeb.PalladVal2(), System.Environment.MachineName, System.Environment.OSVersion.VersionString, AppVersion)
                            ' Only an explicit refusal from the service clears registration;
                            ' network or service exceptions are swallowed by the Catch below,
                            ' leaving the permanent key in place.
                            If ret.Success = False Then
                                ClearAllRegistrationInfo()
                            End If
                        End If
                    Catch ex As Exception
                        'handle ignore other errors
                    End Try
                Else
                    Try
                        Dim runcheck As Boolean
                        runcheck = False
                        ' Lease keys get several check windows a week: Monday and Wednesday from
                        ' 13:00, and Tuesday, Thursday and Saturday up to hour 12.
                        If (Date.Today.DayOfWeek = DayOfWeek.Monday) And (Now.Hour > 12) Then runcheck = True
                        If (Date.Today.DayOfWeek = DayOfWeek.Tuesday) And (Now.Hour <= 12) Then runcheck = True
                        If (Date.Today.DayOfWeek = DayOfWeek.Wednesday) And (Now.Hour > 12) Then runcheck = True
                        If (Date.Today.DayOfWeek = DayOfWeek.Thursday) And (Now.Hour <= 12) Then runcheck = True
                        If (Date.Today.DayOfWeek = DayOfWeek.Saturday) And (Now.Hour <= 12) Then runcheck = True

                        If runcheck = True Then
                            Dim Ws As New ObberenWeb.PalladWeb5
                            Dim Wp As New System.Net.WebProxy
                            Dim ret As ObberenWeb.clRegister

                            Wp.Credentials = System.Net.CredentialCache.DefaultCredentials
                            Ws.Proxy = Wp
                            ret = Ws.ReActivation(Me.InstallKey, Me.HDDSerial, Me.ProductID, mPalladWeb.PalladVal(), mPalladWeb.PalladVal2(), System.Environment.MachineName, System.Environment.OSVersion.VersionString, AppVersion)
                            If ret.Success = False Then
                                ClearAllRegistrationInfo()
                            Else
                                ' A successful renewal resets the lease clock and error count,
                                ' then writes a fresh lease GUID before saving, so the saved lease
                                ' record is encrypted with the GUID that CreateGUIDLease has just
                                ' written.
                                LeaseLastCheck = Date.Today
                                LeaseErrorCount = 0
                                CreateGUIDLease()
                                SavePRODLease()
                            End If
                        End If

                    Catch ex As Exception
                        Try
                            ' A failed renewal attempt counts against the lease instead of
                            ' revoking it at once; the 16th consecutive failure throws into the
                            ' inner Catch, which clears registration.
                            LeaseErrorCount += 1
                            If LeaseErrorCount > 15 Then
                                Throw New Exception("Error count exceeded")
                            End If
                            ' Even on failure the lease record is rewritten with a new GUID so the
                            ' incremented error count is persisted.
                            CreateGUIDLease()
                            SavePRODLease()
                        Catch exx As Exception
                            ClearAllRegistrationInfo()
                        End Try
                    End Try

                End If

            Catch ex As Exception
                ClearAllRegistrationInfo()
            End Try

        End Sub

        ''' <summary>
        ''' Requires local administrator rights, then releases this machine's activation on the
        ''' service; any exception, including a refusal from the service, propagates to the caller.
        ''' </summary>
        Public Sub PerformDeActivation(ByVal AppVersion As String)
            Try
                Dim Ws As ObberenWeb.PalladWeb5
                Dim Wp As System.Net.WebProxy
                Dim ret As ObberenWeb.clRegister
                Dim tProdID As String
                Dim tInstallKey As String
                Dim tHDDSerial As String

                If Not IsWindowsAdministrator() Then
                    Throw New SoftwareActivationException("You must have administrator rights on the local machine to perform this function. Please ask your network administrator for assistance.")
                End If

                ' The key, serial and product ID are copied first so the DeActivation call sends
                ' the values held before ClearAllRegistrationInfo runs.
                tProdID = Me.ProductID
                tInstallKey = Me.InstallKey
                tHDDSerial = Me.HDDSerial

                Ws = New ObberenWeb.PalladWeb5
                Wp = New System.Net.WebProxy
                Wp.Credentials = System.Net.CredentialCache.DefaultCredentials
                Ws.Proxy = Wp
                Dim ads As DataSet = Ws.FindAccountants()

                ClearAllRegistrationInfo()

                ret = Ws.DeActivation(tInstallKey, tHDDSerial, tProdID, mPalladWeb.PalladVal(), mPalladWeb.PalladVal2(), System.Environment.MachineName, System.Environment.OSVersion.VersionString, AppVersion)

                If ret.Success = False Then
                    Throw New SoftwareActivationException(ret.ErrorMessage)
                End If

            Catch ex As Exception
                Throw ex
            End Try
        End Sub

        ''' <summary>
        ''' Stores the key and serial, derives ProductID, and registers with the service: either
        ''' ActivateOnly with an activation password, or a full Register with contact details. It
        ''' returns the password from Register, or an empty string for ActivateOnly.
        ''' </summary>
        Public Function uPerformRegistration(ByVal ActivateOnly As Boolean, _
                                            ByVal strInstallKey As String, _
                                            ByVal strHDDSerial As String, ByVal AppVersion As String, _
                                            Optional ByVal ActPwd As String = "", _
                                            Optional ByVal sCompanyName As String = "", _
                                            Optional ByVal Contact As String = "", _
                                            Optional ByVal Address As String = "", _
                                            Optional ByVal City As String = "", _
                                            Optional ByVal Province As String = "", _
                                            Optional ByVal Postal As String = "", _
                                            Optional ByVal Country As String = "", _
                                            Optional ByVal Phone As String = "", _
                                            Optional ByVal Fax As String = "", _
                                            Optional ByVal Email As String = "" _
                                            ) As String
            Try

                If Not IsWindowsAdministrator() Then
                    Throw New SoftwareActivationException("You must have administrator rights on the local machine to perform this function. Please ask your network administrator for assistance.")
                End If

                Dim tReturn As String
                tReturn = ""

                ' The fields are set before the call because ComputeProductID and SavePROD read
                ' them from the instance, not from the parameters.
                Me.InstallKey = strInstallKey
                Me.HDDSerial = strHDDSerial
                Me.ProductID = ComputeProductID()

                ' Maps the edition to the service's numeric product code, which differs from the
                ' enum value for Enterprise2011 (enum 3 is sent as 2).
                Dim PalladApp As Integer
                Select Case Me.AppSettingFor
                    Case ObberenApplication.Individual2011
                        PalladApp = 1
                    Case ObberenApplication.Enterprise2011
                        PalladApp = 2
                    Case ObberenApplication.Business2011
                        PalladApp = 0
                    Case ObberenApplication.RST2011
                        PalladApp = 4
                    Case Else
                        Throw New SoftwareActivationException("Product is unknown")
                End Select

                Dim Ws As New ObberenWeb.PalladWeb5
                Dim Wp As New System.Net.WebProxy
                Dim ret As ObberenWeb.clRegister
                Wp.Credentials = System.Net.CredentialCache.DefaultCredentials
                Ws.Proxy = Wp
                If ActivateOnly Then
                    'for versions that use Activation email option
                    ret = Ws.ActivateOnly(strInstallKey, strHDDSerial, Me.ProductID, mPalladWeb.PalladVal(), mPalladWeb.PalladVal2(), System.Environment.MachineName, System.Environment.OSVersion.VersionString, AppVersion, ActPwd, PalladApp)
                    If Not ret.Success Then
                        Throw New SoftwareActivationException(ret.ErrorMessage)
                    End If
                    Me.CompanyName = ret.CompanyName
                Else
                    ret = Ws.Register(strInstallKey, strHDDSerial, Me.ProductID, mPalladWeb.PalladVal(), mPalladWeb.PalladVal2(), sCompanyName, Contact, Address, City, Province, Postal, Country, Phone, Fax, Email, System.Environment.MachineName, System.Environment.OSVersion.VersionString, AppVersion, PalladApp)
                    If Not ret.Success Then
                        Throw New SoftwareActivationException(ret.ErrorMessage)
                    End If
                    Me.CompanyName = ret.CompanyName
                    tReturn = ret.Password
                End If
                ' Saving happens only after the service reports success, so a failed registration
                ' leaves the files as they were.
                SavePROD()

                'if here then success
                'prepare for lease renewals
                LeaseLastCheck = Date.Today
                LeaseErrorCount = 0
                ' The lease record is started here for every edition; SavePRODLease writes a file
                ' only for Business2011 and Enterprise2011.
                SavePRODLease()

                Return tReturn

            Catch ex As Exception
                ' Any failure, including the administrator check, resets the four registration
                ' fields in memory and rethrows the message as a SoftwareActivationException.
                Me.ProductID = ""
                Me.InstallKey = ""
                Me.HDDSerial = ""
                Me.CompanyName = ""
                Throw New SoftwareActivationException(ex.Message)
            End Try

        End Function

        ''' <summary>
        ''' Decides at startup whether the install counts as activated for DiskSerial, and publishes
        ''' the company name and a formatted key to mSysVariables. Every failure path publishes the
        ''' evaluation state and returns False instead of throwing.
        ''' </summary>
        Public Function CheckActivationValid(ByVal DiskSerial As String) As Boolean

            ' Ensures a lease-triggered reactivation is followed by at most one re-evaluation, so
            ' the GoTo below cannot loop.
            Dim LeaseRetried As Boolean = False

            'none of the exceptions even exit here....just go to check demo
            Try
909:
                ' An empty ProductID means no registration record was loaded, so control falls
                ' through to the evaluation result.
                If Len(Me.ProductID) > 0 Then

                    ' The stored serial must match the current disk exactly, with case-sensitive
                    ' binary comparison; a mismatch throws into the Catch and yields the
                    ' evaluation state.
                    If StrComp(Me.HDDSerial, DiskSerial, CompareMethod.Binary) <> 0 Then
                        Throw New SoftwareActivationException("HDD Serial does not match")
                    End If

                    Dim cSessKey As String
                    ' Hashes the current disk serial followed by the stored key with SHA-384, in
                    ' the same order ComputeProductID uses.
                    cSessKey = DiskSerial & Me.InstallKey
                    Dim Verif As String
                    Dim o As New clHash
                    Verif = o.Compute(cSessKey, clHash.GenOp.ghdoSHA384)
                    If StrComp(Verif, Me.ComputeProductID, CompareMethod.Binary) <> 0 Then
                        mSysVariables.PL_RegisteredCompanyName = "Evaluation Version"
                        mSysVariables.PL_InstallKey = ""
                        Return False
                    End If

                    'if here then ok
                    If IsLeaseLicenseType() = True Then
                        ' DateDiff counts calendar-day boundaries, so a last check 36 days ago
                        ' exceeds the 35-day lease and triggers renewal.
                        If DateDiff(DateInterval.Day, LeaseLastCheck, _
                                    Date.Today) > 35 Then
                            'expired
                            uPerformReActivation("LeaseExpired")
                        ElseIf DateDiff(DateInterval.Day, LeaseLastCheck, Date.Today) < -7 Then
                            'system date rolled back?
                            uPerformReActivation("LeaseExpired")
                        Else
                            ' A lease still in date is also forced to renew once 16 or more
                            ' consecutive renewals have failed.
                            If LeaseErrorCount > 15 Then
                                'expired & cant connect
                                uPerformReActivation("LeaseExpired")
                            Else
                                mSysVariables.PL_RegisteredCompanyName = Me.CompanyName
                                ' Splits the key into five 5-character groups separated by dashes,
                                ' the first 25 characters of the key; a shorter key gives shorter
                                ' or empty groups, because Mid$ does not throw past the end.
                                mSysVariables.PL_InstallKey = Mid$(Me.InstallKey, 1, 5) & "-" & _
                                                              Mid$(Me.InstallKey, 6, 5) & "-" & _
                                                              Mid$(Me.InstallKey, 11, 5) & "-" & _
                                                              Mid$(Me.InstallKey, 16, 5) & "-" & _
                                                              Mid$(Me.InstallKey, 21, 5)
                                Return True
                            End If
                        End If
                        ' After reactivation has updated or cleared the fields, the whole check
                        ' runs once more so the result reflects the new state.
                        If Not LeaseRetried Then
                            LeaseRetried = True
                            GoTo 909
                        End If
                    Else
                        mSysVariables.PL_RegisteredCompanyName = Me.CompanyName
                        mSysVariables.PL_InstallKey = Mid$(Me.InstallKey, 1, 5) & "-" & _
                                                      Mid$(Me.InstallKey, 6, 5) & "-" & _
                                                      Mid$(Me.InstallKey, 11, 5) & "-" & _
                                                      Mid$(Me.InstallKey, 16, 5) & "-" & _
                                                      Mid$(Me.InstallKey, 21, 5)
                        Return True
                    End If

                End If

                'checks if demo disabled
                mSysVariables.PL_RegisteredCompanyName = "Evaluation Version"
                mSysVariables.PL_InstallKey = ""
                Return False

            Catch ex As Exception
                'shoudl not exit here...go to check demo
                mSysVariables.PL_RegisteredCompanyName = "Evaluation Version"
                mSysVariables.PL_InstallKey = ""
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Derives the product ID as the SHA-384 hash of HDDSerial followed by InstallKey. It
        ''' returns an empty string if either is empty or hashing throws, so callers see "" rather
        ''' than an exception.
        ''' </summary>
        Private Function ComputeProductID() As String
            Try
                If Len(Me.InstallKey) = 0 Then Return ""
                If Len(Me.HDDSerial) = 0 Then Return ""

                Dim cSessKey As String
                cSessKey = Me.HDDSerial & Me.InstallKey

                Dim Verif As String
                Dim o As New clHash
                Verif = o.Compute(cSessKey, clHash.GenOp.ghdoSHA384)

                ComputeProductID = Verif
            Catch ex As Exception
                Return ""
            End Try

        End Function

        ''' <summary>
        ''' Builds a 30-digit random activation key from cryptographic random bytes, one decimal
        ''' digit per accepted byte.
        ''' </summary>
        Public Function GenerateActKey() As String

            GenerateActKey = ""

            Using rng As System.Security.Cryptography.RandomNumberGenerator = System.Security.Cryptography.RandomNumberGenerator.Create()
                Dim buf(0) As Byte
                Do Until Len(GenerateActKey) = 30
                    Dim Ndigit As Integer
                    rng.GetBytes(buf)
                    ' Bytes 250 to 255 are discarded because 250 is a multiple of 10, so keeping
                    ' only 0 to 249 makes each digit 0 to 9 equally likely under Mod 10.
                    If buf(0) >= 250 Then Continue Do
                    Ndigit = buf(0) Mod 10
                    GenerateActKey = GenerateActKey & Ndigit
                Loop
            End Using

        End Function

        ''' <summary>
        ''' Checks an activation code against a key: the key is cut into six 5-digit blocks, each
        ''' block is transformed per edition, and the transformed blocks are joined in a fixed
        ''' scrambled order.
        ''' </summary>
        Public Function TestActivationCode(ByVal ActKey As String, ByVal ActCode As String) As Boolean

            ' Both strings must be exactly 30 characters; a non-numeric block passes this check
            ' but makes CInt throw below, and that exception reaches the caller.
            If Len(ActKey) <> 30 Then Return False
            If Len(ActCode) <> 30 Then Return False

            ' CInt drops leading zeros, so a block "00042" becomes 42 before it is transformed.
            Dim B1 As Integer = CInt(Mid$(ActKey, 1, 5))
            Dim B2 As Integer = CInt(Mid$(ActKey, 6, 5))
            Dim B3 As Integer = CInt(Mid$(ActKey, 11, 5))
            Dim B4 As Integer = CInt(Mid$(ActKey, 16, 5))
            Dim B5 As Integer = CInt(Mid$(ActKey, 21, 5))
            Dim B6 As Integer = CInt(Mid$(ActKey, 26, 5))

            Select Case Me.AppSettingFor
                Case ObberenApplication.Individual2011
                    ' Individual2011 never accepts an activation code.
                    Return False
                Case ObberenApplication.Business2011
                    B1 = ComputeDigitsPrem(B1)
                    B2 = ComputeDigitsPrem(B2)
                    B3 = ComputeDigitsPrem(B3)
                    B4 = ComputeDigitsPrem(B4)
                    B5 = ComputeDigitsPrem(B5)
                    B6 = ComputeDigitsPrem(B6)
                Case ObberenApplication.Enterprise2011
                    B1 = ComputeDigitsEnt(B1)
                    B2 = ComputeDigitsEnt(B2)
                    B3 = ComputeDigitsEnt(B3)
                    B4 = ComputeDigitsEnt(B4)
                    B5 = ComputeDigitsEnt(B5)
                    B6 = ComputeDigitsEnt(B6)
            End Select

            Dim Rind As String
            ' The expected code joins the transformed blocks in the order 5, 1, 6, 3, 4, 2; each
            ' transformed block has five digits, so a match requires a 30-character code in
            ' exactly that order.
            Rind = "" & B5 & B1 & B6 & B3 & B4 & B2
            If StrComp(Rind, ActCode, CompareMethod.Binary) <> 0 Then Return False

            Return True
        End Function

        ''' <summary>
        ''' Returns the company name loaded from the record or returned by the service; it is empty
        ''' when unregistered.
        ''' </summary>
        Public Function GetCompanyName() As Object
            Return CompanyName
        End Function

#End Region

#Region "Private"

        ''' <summary>
        ''' Encrypts and decrypts every stored field; the constructor creates it before any file is
        ''' read.
        ''' </summary>
        Private oEnc As clEncryption
        ''' <summary>
        ''' Used as the encryption key for the timestamp fields in the GUID files, not as the key
        ''' for registration data.
        ''' </summary>
        Private Const Ownership As String = "Sample Accounting (c) 2011 Sample Software - All Rights Reserved"

        ''' <summary>
        ''' Folder and per-edition XML files holding the encrypted registration record; each save
        ''' overwrites its file with a single row.
        ''' </summary>
        Private FolderLocation As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\Obberen\"
        Private IndividualProdSet As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\Obberen\IndProdSet11.xml"
        Private BusinessProdSet As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\Obberen\BusProdSet11.xml"
        Private EnterpriseProdSet As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\Obberen\EntProdSet11.xml"
        Private RSTProdSet As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\Obberen\RSTProdSet11.xml"

        ''' <summary>
        ''' Lease records exist only for Business2011 and Enterprise2011, the only editions with a
        ''' path here.
        ''' </summary>
        Private FolderLocationL As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\Obberen\"
        Private BusinessProdSetL As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\Obberen\BusProdSetL11.xml"
        Private EnterpriseProdSetL As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\Obberen\EntProdSetL11.xml"

        ''' <summary>
        ''' Per-edition files holding the GUID that keys the registration record, kept in a separate
        ''' folder from the record itself.
        ''' </summary>
        Private GFolderLocation As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\PKZipLTE\Windows\EULA\1033\"
        Private GIndividualProdSet As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\PKZipLTE\Windows\EULA\1033\BBinary11.zr2"
        Private GBusinessProdSet As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\PKZipLTE\Windows\EULA\1033\PBinary11.zr2"
        Private GEnterpriseProdSet As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\PKZipLTE\Windows\EULA\1033\EBinary111.zr2"
        Private GRSTProdSet As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\PKZipLTE\Windows\EULA\1033\RBinary111.zr2"

        ''' <summary>
        ''' Files holding the lease GUID, again only for Business2011 and Enterprise2011.
        ''' </summary>
        Private LFolderLocation As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\PKZipLTE\Windows\EULA\1033\"
        Private LBusinessProdSet As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\PKZipLTE\Windows\EULA\1033\PBinaryL11.zr2"
        Private LEnterpriseProdSet As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\PKZipLTE\Windows\EULA\1033\EBinary1L11.zr2"

        ''' <summary>
        ''' Loads the first row of the edition's registration file and decrypts each field with
        ''' AppGUID. A missing file, an empty table, a blank field after decryption, or any read or
        ''' decrypt error leaves all four fields empty, so a partial record counts as unregistered.
        ''' </summary>
        Private Sub GetPROD()
            Try
                Dim xPathProd As String = ""
                Select Case Me.AppSettingFor
                    Case ObberenApplication.Individual2011
                        xPathProd = IndividualProdSet
                    Case ObberenApplication.Business2011
                        xPathProd = BusinessProdSet
                    Case ObberenApplication.Enterprise2011
                        xPathProd = EnterpriseProdSet
                    Case ObberenApplication.RST2011
                        xPathProd = RSTProdSet
                End Select

                Dim finfo As New System.IO.FileInfo(xPathProd)
                If finfo.Exists Then
                    Dim ds As New dsProdSet
                    ds.ReadXml(xPathProd, XmlReadMode.IgnoreSchema)

                    If ds.tblProdSet.Rows.Count > 0 Then
                        'read the first one
                        Dim dr As dsProdSet.tblProdSetRow
                        dr = CType(ds.tblProdSet.Rows.Item(0), dsProdSet.tblProdSetRow)

                        If Not dr.IsProdIDNull Then Me.ProductID = oEnc.uDecryptString(dr.ProdID, Me.AppGUID)
                        If Not dr.IsInstallKeyNull Then Me.InstallKey = oEnc.uDecryptString(dr.InstallKey, Me.AppGUID)
                        If Not dr.IsHDDSerialNull Then Me.HDDSerial = oEnc.uDecryptString(dr.HDDSerial, Me.AppGUID)
                        If Not dr.IsCompanyNull Then Me.CompanyName = oEnc.uDecryptString(dr.Company, Me.AppGUID)

                        ' Blank fields throw only so that the Catch below clears all four fields
                        ' together; the exception never leaves this method.
                        If Len(ProductID) = 0 Then
                            Throw New SoftwareActivationException("Product ID is blank.")
                        End If
                        If Len(InstallKey) = 0 Then
                            Throw New SoftwareActivationException("Install Key is blank.")
                        End If
                        If Len(HDDSerial) = 0 Then
                            Throw New SoftwareActivationException("HDD Serial is blank.")
                        End If
                        If Len(CompanyName) = 0 Then
                            Throw New SoftwareActivationException("Company Name is blank.")
                        End If

                    Else
                        ProductID = ""
                        InstallKey = ""
                        HDDSerial = ""
                        CompanyName = ""
                    End If
                    Exit Sub
                End If

                ProductID = ""
                InstallKey = ""
                HDDSerial = ""
                CompanyName = ""

            Catch ex As Exception
                ProductID = ""
                InstallKey = ""
                HDDSerial = ""
                CompanyName = ""
            End Try

        End Sub

        ''' <summary>
        ''' Writes the current registration fields as one encrypted row, replacing the edition's
        ''' file. It needs AppGUID to be loaded, and it converts any failure into a single "cannot
        ''' be licensed" exception.
        ''' </summary>
        Private Sub SavePROD()

            Try
                Dim ds As New dsProdSet
                Dim dr As dsProdSet.tblProdSetRow
                dr = ds.tblProdSet.NewtblProdSetRow
                ' A field that fails to encrypt is stored as an empty string, and the next GetPROD
                ' then treats the whole record as blank.
                Try
                    dr.ProdID = oEnc.uEncryptString(Me.ProductID, Me.AppGUID)
                Catch ex As Exception
                    dr.ProdID = ""
                End Try
                Try
                    dr.InstallKey = oEnc.uEncryptString(Me.InstallKey, Me.AppGUID)
                Catch ex As Exception
                    dr.InstallKey = ""
                End Try
                Try
                    dr.HDDSerial = oEnc.uEncryptString(Me.HDDSerial, Me.AppGUID)
                Catch ex As Exception
                    dr.HDDSerial = ""
                End Try
                Try
                    dr.Company = oEnc.uEncryptString(Me.CompanyName, Me.AppGUID)
                Catch ex As Exception
                    dr.Company = ""
                End Try
                ds.tblProdSet.AddtblProdSetRow(dr)

                ' The folder is created on first save, because GetPROD only reads when the file
                ' already exists.
                If Directory.Exists(FolderLocation) = False Then
                    Directory.CreateDirectory(FolderLocation)
                End If

                Dim xPathProd As String = ""
                Select Case Me.AppSettingFor
                    Case ObberenApplication.Individual2011
                        xPathProd = IndividualProdSet
                    Case ObberenApplication.Business2011
                        xPathProd = BusinessProdSet
                    Case ObberenApplication.Enterprise2011
                        xPathProd = EnterpriseProdSet
                    Case ObberenApplication.RST2011
                        xPathProd = RSTProdSet
                End Select

                ds.WriteXml(xPathProd, XmlWriteMode.IgnoreSchema)

            Catch exs As Exception
                Throw New SoftwareActivationException("This application cannot be licensed.")
            End Try


        End Sub

        ''' <summary>
        ''' Persists the lease state: the product ID, the last check day and the error count, the
        ''' last two encrypted with AppGUIDLease. Each value is followed by three chained SHA-512
        ''' hashes of its plain text.
        ''' </summary>
        Private Sub SavePRODLease()

            Try
                Dim ds As New dsProdSetL
                Dim dr As dsProdSetL.tblProdSetLRow
                dr = ds.tblProdSetL.NewtblProdSetLRow
                Try
                    dr.ProdID = oEnc.uEncryptString(Me.ProductID, Me.AppGUIDLease)
                Catch ex As Exception
                    dr.ProdID = ""
                End Try

                Dim ss1 As String
                ' The date is stored as an eight-digit year, month and day string, so the time of
                ' day is dropped.
                ss1 = Format(LeaseLastCheck, "yyyyMMdd")
                Try
                    dr.Set1 = oEnc.uEncryptString(ss1, Me.AppGUIDLease)
                Catch ex As Exception
                    dr.Set1 = ""
                End Try
                Dim cl As New clHash

                Dim ss2, ss3, ss4 As String
                ' The hashes chain: ss2 = H(date), ss3 = H(date & ss2), ss4 = H(date & ss3), so
                ' any one of them can be recomputed from the plain date alone.
                ss2 = cl.Compute(ss1, clHash.GenOp.ghdoSHA512)
                ss3 = cl.Compute(ss1 & ss2, clHash.GenOp.ghdoSHA512)
                ss4 = cl.Compute(ss1 & ss3, clHash.GenOp.ghdoSHA512)
                Try
                    dr.Set2 = ss2
                Catch ex As Exception
                    dr.Set2 = ""
                End Try
                Try
                    dr.Set3 = ss3
                Catch ex As Exception
                    dr.Set3 = ""
                End Try
                Try
                    dr.Set4 = ss4
                Catch ex As Exception
                    dr.Set4 = ""
                End Try

                Dim s1 As String
                ' The error count gets the same encrypt-plus-three-hashes treatment; for a count
                ' of 0 the hashed text is "0".
                s1 = CStr(LeaseErrorCount)
                Try
                    dr.Set5 = oEnc.uEncryptString(s1, Me.AppGUIDLease)
                Catch ex As Exception
                    dr.Set5 = ""
                End Try
                Dim s2, s3, s4 As String
                s2 = cl.Compute(s1, clHash.GenOp.ghdoSHA512)
                s3 = cl.Compute(s1 & s2, clHash.GenOp.ghdoSHA512)
                s4 = cl.Compute(s1 & s3, clHash.GenOp.ghdoSHA512)
                Try
                    dr.Set6 = s2
                Catch ex As Exception
                    dr.Set6 = ""
                End Try
                Try
                    dr.Set7 = s3
                Catch ex As Exception
                    dr.Set7 = ""
                End Try
                Try
                    dr.Set8 = s4
                Catch ex As Exception
                    dr.Set8 = ""
                End Try

                ds.tblProdSetL.AddtblProdSetLRow(dr)

                If Directory.Exists(FolderLocationL) = False Then
                    Directory.CreateDirectory(FolderLocationL)
                End If

                Dim xPathProd As String = ""
                ' Only Business2011 and Enterprise2011 write a file; for other editions the row is
                ' built and then discarded without error.
                Select Case Me.AppSettingFor
                    Case ObberenApplication.Business2011
                        xPathProd = BusinessProdSetL
                        ds.WriteXml(xPathProd, XmlWriteMode.IgnoreSchema)
                    Case ObberenApplication.Enterprise2011
                        xPathProd = EnterpriseProdSetL
                        ds.WriteXml(xPathProd, XmlWriteMode.IgnoreSchema)
                    Case ObberenApplication.Individual2011
                        'do nothing
                End Select

            Catch exs As Exception
                Throw New SoftwareActivationException("This application cannot be licensed.")
            End Try

        End Sub

        ''' <summary>
        ''' Loads the edition's GUID from the first row of its file. It falls back to CreateGUID
        ''' when the file is missing or its GUID is blank, and throws "cannot be licensed" if no
        ''' GUID results.
        ''' </summary>
        Private Sub GetGUID()
            Try
                Dim xPathProd As String = ""
                Select Case Me.AppSettingFor
                    Case ObberenApplication.Individual2011
                        xPathProd = GIndividualProdSet
                    Case ObberenApplication.Business2011
                        xPathProd = GBusinessProdSet
                    Case ObberenApplication.Enterprise2011
                        xPathProd = GEnterpriseProdSet
                    Case ObberenApplication.RST2011
                        xPathProd = GRSTProdSet
                End Select

                Dim finfo As New System.IO.FileInfo(xPathProd)
                If finfo.Exists Then
                    Dim ts As String = ""
                    Dim ds As New dsGProdSet
                    ds.ReadXml(xPathProd, XmlReadMode.IgnoreSchema)

                    If ds.tblGProdSet.Rows.Count > 0 Then
                        'read the first one
                        Dim dr As dsGProdSet.tblGProdSetRow
                        dr = CType(ds.tblGProdSet.Rows.Item(0), dsGProdSet.tblGProdSetRow)

                        If Not dr.IsGUIDNull Then ts = dr.GUID
                    End If

                    If Len(ts) = 0 Then
                        ' Jumps into the Else branch so that a blank stored GUID is handled like a
                        ' missing file, by creating and saving a new one.
                        GoTo 500
                    End If

                    Me.AppGUID = ts

                Else
500:
                    CreateGUID()
                End If

                If Len(Me.AppGUID) = 0 Then
                    Throw New SoftwareActivationException("This application cannot be licensed.")
                End If

            Catch ex As Exception
                Throw New SoftwareActivationException("This application cannot be licensed.")
            End Try

        End Sub

        ''' <summary>
        ''' Creates a new GUID and writes it with the creation time, stored part by part as
        ''' encrypted fields. The file's creation, access and write times are set to that same
        ''' moment.
        ''' </summary>
        Private Sub CreateGUID()

            Try
                Dim g As String
                g = System.Guid.NewGuid.ToString

                'now save it...
                Dim ds As New dsGProdSet
                Dim dr As dsGProdSet.tblGProdSetRow
                dr = ds.tblGProdSet.NewtblGProdSetRow

                dr.GUID = g

                Dim dt As Date
                ' One captured time is used for both the encrypted fields and the file timestamps,
                ' so they agree to the second.
                dt = Now
                Try
                    dr.Set1 = oEnc.uEncryptString(dt.Year.ToString, Ownership)
                Catch ex As Exception
                    dr.Set1 = ""
                End Try
                Try
                    dr.Set2 = oEnc.uEncryptString(dt.Month.ToString, Ownership)
                Catch ex As Exception
                    dr.Set2 = ""
                End Try
                Try
                    dr.Set3 = oEnc.uEncryptString(dt.Day.ToString, Ownership)
                Catch ex As Exception
                    dr.Set3 = ""
                End Try
                Try
                    dr.Set4 = oEnc.uEncryptString(dt.Hour.ToString, Ownership)
                Catch ex As Exception
                    dr.Set4 = ""
                End Try
                Try
                    dr.Set5 = oEnc.uEncryptString(dt.Minute.ToString, Ownership)
                Catch ex As Exception
                    dr.Set5 = ""
                End Try
                Try
                    dr.Set6 = oEnc.uEncryptString(dt.Second.ToString, Ownership)
                Catch ex As Exception
                    dr.Set6 = ""
                End Try

                ds.tblGProdSet.AddtblGProdSetRow(dr)

                If Directory.Exists(GFolderLocation) = False Then
                    Directory.CreateDirectory(GFolderLocation)
                End If

                Dim xPathProd As String = ""
                Select Case Me.AppSettingFor
                    Case ObberenApplication.Individual2011
                        xPathProd = GIndividualProdSet
                    Case ObberenApplication.Business2011
                        xPathProd = GBusinessProdSet
                    Case ObberenApplication.Enterprise2011
                        xPathProd = GEnterpriseProdSet
                    Case ObberenApplication.RST2011
                        xPathProd = GRSTProdSet
                End Select

                ds.WriteXml(xPathProd, XmlWriteMode.IgnoreSchema)
                ' The timestamps can be set only after WriteXml has created the file.
                System.IO.File.SetCreationTime(xPathProd, dt)
                System.IO.File.SetLastAccessTime(xPathProd, dt)
                System.IO.File.SetLastWriteTime(xPathProd, dt)

                ' AppGUID is assigned only after the file is written, so a failed write leaves it
                ' empty and GetGUID throws.
                Me.AppGUID = g
            Catch exs As Exception
                Throw New SoftwareActivationException("This application cannot be licensed.")
            End Try


        End Sub

        ''' <summary>
        ''' Same flow as GetGUID for the lease GUID, but only for Business2011 and Enterprise2011;
        ''' other editions return at once with AppGUIDLease left empty.
        ''' </summary>
        Private Sub GetGUIDLease()
            Try
                Dim xPathProd As String = ""
                Select Case Me.AppSettingFor
                    Case ObberenApplication.Business2011
                        xPathProd = LBusinessProdSet
                    Case ObberenApplication.Enterprise2011
                        xPathProd = LEnterpriseProdSet
                    Case ObberenApplication.Individual2011
                        'do nothing
                        Exit Sub
                    Case Else
                        Exit Sub
                End Select

                Dim finfo As New System.IO.FileInfo(xPathProd)
                If finfo.Exists Then
                    Dim ts As String = ""
                    Dim ds As New dsGProdSet
                    ds.ReadXml(xPathProd, XmlReadMode.IgnoreSchema)

                    If ds.tblGProdSet.Rows.Count > 0 Then
                        'read the first one
                        Dim dr As dsGProdSet.tblGProdSetRow
                        dr = CType(ds.tblGProdSet.Rows.Item(0), dsGProdSet.tblGProdSetRow)

                        If Not dr.IsGUIDNull Then ts = dr.GUID
                    End If

                    If Len(ts) = 0 Then
                        GoTo 600
                    End If

                    Me.AppGUIDLease = ts

                Else
600:
                    CreateGUIDLease()
                End If

                If Len(Me.AppGUIDLease) = 0 Then
                    Throw New SoftwareActivationException("This application cannot be licensed.")
                End If

            Catch ex As Exception
                Throw New SoftwareActivationException("This application cannot be licensed.")
            End Try

        End Sub

        ''' <summary>
        ''' Same as CreateGUID but for the lease GUID file. uPerformReActivation calls it on every
        ''' renewal, so each renewal replaces the lease GUID.
        ''' </summary>
        Private Sub CreateGUIDLease()

            Try
                Dim g As String
                g = System.Guid.NewGuid.ToString

                'now save it...
                Dim ds As New dsGProdSet
                Dim dr As dsGProdSet.tblGProdSetRow
                dr = ds.tblGProdSet.NewtblGProdSetRow

                dr.GUID = g

                Dim dt As Date
                dt = Now
                Try
                    dr.Set1 = oEnc.uEncryptString(dt.Year.ToString, Ownership)
                Catch ex As Exception
                    dr.Set1 = ""
                End Try
                Try
                    dr.Set2 = oEnc.uEncryptString(dt.Month.ToString, Ownership)
                Catch ex As Exception
                    dr.Set2 = ""
                End Try
                Try
                    dr.Set3 = oEnc.uEncryptString(dt.Day.ToString, Ownership)
                Catch ex As Exception
                    dr.Set3 = ""
                End Try
                Try
                    dr.Set4 = oEnc.uEncryptString(dt.Hour.ToString, Ownership)
                Catch ex As Exception
                    dr.Set4 = ""
                End Try
                Try
                    dr.Set5 = oEnc.uEncryptString(dt.Minute.ToString, Ownership)
                Catch ex As Exception
                    dr.Set5 = ""
                End Try
                Try
                    dr.Set6 = oEnc.uEncryptString(dt.Second.ToString, Ownership)
                Catch ex As Exception
                    dr.Set6 = ""
                End Try

                ds.tblGProdSet.AddtblGProdSetRow(dr)

                If Directory.Exists(LFolderLocation) = False Then
                    Directory.CreateDirectory(LFolderLocation)
                End If

                Dim xPathProd As String = ""
                Select Case Me.AppSettingFor
                    Case ObberenApplication.Business2011
                        xPathProd = LBusinessProdSet
                    Case ObberenApplication.Enterprise2011
                        xPathProd = LEnterpriseProdSet
                    ' For editions with no lease file, the method exits before writing and leaves
                    ' AppGUIDLease unchanged.
                    Case ObberenApplication.Individual2011
                        'do nothing
                        Exit Sub
                    Case Else
                        Exit Sub
                End Select

                ds.WriteXml(xPathProd, XmlWriteMode.IgnoreSchema)
                System.IO.File.SetCreationTime(xPathProd, dt)
                System.IO.File.SetLastAccessTime(xPathProd, dt)
                System.IO.File.SetLastWriteTime(xPathProd, dt)

                Me.AppGUIDLease = g
            Catch exs As Exception
                Throw New SoftwareActivationException("This application cannot be licensed.")
            End Try


        End Sub

        ''' <summary>
        ''' Maps a key block to a five-digit number for Enterprise2011. It scales the value up past
        ''' one billion by repeated multiplication, then divides until the value falls in 10000 to
        ''' 99999 and rounds.
        ''' </summary>
        Private Function ComputeDigitsEnt(ByVal Digits As Integer) As Integer

again:
            Dim dd As Decimal
            dd = CDec(Digits)
            ' Zero would never grow under multiplication, so it is treated as 1 to let the first
            ' loop end.
            If dd = 0 Then dd = 1
            Do While dd < 1000000000D
                dd = dd * 3.112561D
            Loop
            Do While (dd < 10000 Or dd >= 100000)
                dd = dd / 2.9741D
                ' If a division overshoots below five digits, a fixed five-digit value is used
                ' instead, and that value ends the loop.
                If dd < 10000 Then dd = 12098D
            Loop
            Dim l As Long
            l = System.Convert.ToInt64(System.Math.Round(dd, 0))
            ' Rounding can lift a value such as 99999.6 to 100000, so the range is checked again
            ' on the rounded integer.
            If l < 10000 Or l >= 100000 Then GoTo again
            Return CInt(l)

        End Function
        ''' <summary>
        ''' Business2011 version of the block transform, with different multiplier, divisor and
        ''' fallback constants but the same steps and the same five-digit result range.
        ''' </summary>
        Private Function ComputeDigitsPrem(ByVal Digits As Integer) As Integer

again:
            Dim dd As Decimal
            dd = CDec(Digits)
            ' As in ComputeDigitsEnt, zero is treated as 1 so repeated multiplication can reach
            ' the threshold.
            If dd = 0 Then dd = 1
            Do While dd < 1000000000D
                dd = dd * 2.712561D
            Loop
            Do While (dd < 10000 Or dd >= 100000)
                dd = dd / 2.3385D
                ' The fallback value is itself five digits, so the loop ends as soon as it is
                ' assigned.
                If dd < 10000 Then dd = 55812D
            Loop
            Dim l As Long
            l = System.Convert.ToInt64(System.Math.Round(dd, 0))
            If l < 10000 Or l >= 100000 Then GoTo again
            Return CInt(l)

        End Function

#End Region


    End Class

End Namespace
