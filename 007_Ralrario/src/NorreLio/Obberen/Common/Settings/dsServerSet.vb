Namespace NorreLio.Obberen.Common.Settings
''' <summary>
''' The server list of clServerSet as a typed DataSet: one tblServers row per server, stored as
''' XML by clServerSet.
''' </summary>
Public Class dsServerSet
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Created once in the constructor and never replaced, so tblServers always returns this same
    ''' table.
    ''' </summary>
    Private tabletblServers As tblServersDataTable

    Public Sub New()
        MyBase.New()
        ' Becomes the root element name when the set is written as XML; renaming it changes that
        ' XML.
        Me.DataSetName = "dsServerSet"
        Me.tabletblServers = New tblServersDataTable()
        ' Adding the table to Tables is what makes it part of the set, so XML reads and writes
        ' include its rows.
        MyBase.Tables.Add(Me.tabletblServers)
    End Sub

    Public ReadOnly Property tblServers() As tblServersDataTable
        Get
            Return Me.tabletblServers
        End Get
    End Property

    ''' <summary>
    ''' Typed table whose rows are tblServersRow, so enumerating it yields typed rows without casts.
    ''' </summary>
    Public Class tblServersDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblServersRow)

        ''' <summary>
        ''' No primary key or unique constraint is set, so duplicate ServerName values are accepted,
        ''' and every column allows DBNull, so a new row starts with all eleven columns null.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            ' The table name becomes the element name of each row in the XML.
            Me.TableName = "tblServers"
            Me.Columns.Add("ServerName", GetType(String))
            Me.Columns.Add("ServerLocation", GetType(String))
            Me.Columns.Add("UserName", GetType(String))
            Me.Columns.Add("Password", GetType(String))
            Me.Columns.Add("CloudUsername", GetType(String))
            Me.Columns.Add("CloudPassword", GetType(String))
            Me.Columns.Add("SerialNumber", GetType(String))
            Me.Columns.Add("Port", GetType(Integer))
            Me.Columns.Add("ActiveServer", GetType(Boolean))
            Me.Columns.Add("VPNMode", GetType(Boolean))
            Me.Columns.Add("IsEncrypted", GetType(Boolean))
        End Sub

        Public Function NewtblServersRow() As tblServersRow
            ' NewRow goes through NewRowFromBuilder below, which is why this cast holds; the row
            ' stays detached until AddtblServersRow.
            Return CType(Me.NewRow, tblServersRow)
        End Function

        Public Sub AddtblServersRow(ByVal row As tblServersRow)
            ' Rows.Add rejects a row that already belongs to a table, including this one.
            Me.Rows.Add(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Every row this table creates goes through here, so all its rows are tblServersRow.
            Return New tblServersRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            ' DataTable uses this type when it builds row arrays, for example for Select results.
            Return GetType(tblServersRow)
        End Function
    End Class

    Public Class tblServersRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property ServerName() As String
            Get
                ' A null column throws InvalidCastException here instead of returning Nothing, so
                ' check IsServerNameNull first; on a fresh row it returns True.
                Return CType(Me("ServerName"), String)
            End Get
            Set(ByVal value As String)
                Me("ServerName") = value
            End Set
        End Property

        Public Function IsServerNameNull() As Boolean
            Return Me.IsNull("ServerName")
        End Function

        Public Property ServerLocation() As String
            Get
                Return CType(Me("ServerLocation"), String)
            End Get
            Set(ByVal value As String)
                Me("ServerLocation") = value
            End Set
        End Property

        Public Function IsServerLocationNull() As Boolean
            Return Me.IsNull("ServerLocation")
        End Function

        Public Property UserName() As String
            Get
                Return CType(Me("UserName"), String)
            End Get
            Set(ByVal value As String)
                Me("UserName") = value
            End Set
        End Property

        Public Function IsUserNameNull() As Boolean
            Return Me.IsNull("UserName")
        End Function

        Public Property Password() As String
            Get
                ' Holds whatever text is set; nothing in this row encrypts or decrypts it, and
                ' IsEncrypted is an ordinary column beside it.
                Return CType(Me("Password"), String)
            End Get
            Set(ByVal value As String)
                Me("Password") = value
            End Set
        End Property

        Public Function IsPasswordNull() As Boolean
            Return Me.IsNull("Password")
        End Function

        Public Property CloudUsername() As String
            Get
                ' CloudUsername follows the same null rule as ServerName.
                Return CType(Me("CloudUsername"), String)
            End Get
            Set(ByVal value As String)
                Me("CloudUsername") = value
            End Set
        End Property

        Public Function IsCloudUsernameNull() As Boolean
            Return Me.IsNull("CloudUsername")
        End Function

        Public Property CloudPassword() As String
            Get
                ' Like Password, stored as given; the row applies no transformation.
                Return CType(Me("CloudPassword"), String)
            End Get
            Set(ByVal value As String)
                Me("CloudPassword") = value
            End Set
        End Property

        Public Function IsCloudPasswordNull() As Boolean
            Return Me.IsNull("CloudPassword")
        End Function

        Public Property SerialNumber() As String
            Get
                ' SerialNumber is text, so leading zeros or letters survive.
                Return CType(Me("SerialNumber"), String)
            End Get
            Set(ByVal value As String)
                Me("SerialNumber") = value
            End Set
        End Property

        Public Function IsSerialNumberNull() As Boolean
            Return Me.IsNull("SerialNumber")
        End Function

        Public Property Port() As Integer
            Get
                ' An unset Port throws InvalidCastException rather than giving 0; test IsPortNull
                ' before reading.
                Return CType(Me("Port"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Port") = value
            End Set
        End Property

        Public Function IsPortNull() As Boolean
            Return Me.IsNull("Port")
        End Function

        Public Property ActiveServer() As Boolean
            Get
                ' An unset ActiveServer throws instead of reading as False, so IsActiveServerNull
                ' must come first.
                Return CType(Me("ActiveServer"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ActiveServer") = value
            End Set
        End Property

        Public Function IsActiveServerNull() As Boolean
            Return Me.IsNull("ActiveServer")
        End Function

        Public Property VPNMode() As Boolean
            Get
                ' Same rule for VPNMode: DBNull is not False.
                Return CType(Me("VPNMode"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("VPNMode") = value
            End Set
        End Property

        Public Function IsVPNModeNull() As Boolean
            Return Me.IsNull("VPNMode")
        End Function

        Public Property IsEncrypted() As Boolean
            Get
                ' Unset, this throws too; IsIsEncryptedNull tells an unset flag from False.
                Return CType(Me("IsEncrypted"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsEncrypted") = value
            End Set
        End Property

        Public Function IsIsEncryptedNull() As Boolean
            Return Me.IsNull("IsEncrypted")
        End Function
    End Class
End Class
End Namespace
