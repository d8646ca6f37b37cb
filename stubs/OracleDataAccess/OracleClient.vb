' Stand-in for Oracle.DataAccess.Client (ODP.NET, unmanaged), which no registry serves for net48.
' ADO.NET-shaped classes over System.Data.Common. There is no Oracle client on this machine:
' opening a connection throws an OracleException that says so; everything that does not need the
' server (connection string, commands, parameters, adapters, transactions' shape) works as usual.
Namespace Oracle.DataAccess.Client

    Public Enum OracleDbType
        BFile = 101
        Blob = 102
        [Byte] = 103
        [Char] = 104
        Clob = 105
        [Date] = 106
        [Decimal] = 107
        [Double] = 108
        [Long] = 109
        LongRaw = 110
        Int16 = 111
        Int32 = 112
        Int64 = 113
        IntervalDS = 114
        IntervalYM = 115
        NClob = 116
        NChar = 117
        NVarchar2 = 119
        Raw = 120
        RefCursor = 121
        [Single] = 122
        TimeStamp = 123
        TimeStampLTZ = 124
        TimeStampTZ = 125
        Varchar2 = 126
        XmlType = 127
        BinaryDouble = 132
        BinaryFloat = 133
        [Boolean] = 134
    End Enum

    <Serializable()>
    Public Class OracleException
        Inherits DbException

        Private ReadOnly lNumber As Integer

        Public Sub New(ByVal number As Integer, ByVal message As String)
            MyBase.New(message)
            lNumber = number
        End Sub

        Public ReadOnly Property Number() As Integer
            Get
                Return lNumber
            End Get
        End Property
    End Class

    Public Class OracleInfoMessageEventArgs
        Inherits EventArgs

        Private ReadOnly lMessage As String

        Public Sub New(ByVal message As String)
            lMessage = message
        End Sub

        Public ReadOnly Property Message() As String
            Get
                Return lMessage
            End Get
        End Property
    End Class

    Public Delegate Sub OracleInfoMessageEventHandler(ByVal sender As Object, ByVal eventArgs As OracleInfoMessageEventArgs)

    Public NotInheritable Class OracleConnection
        Inherits DbConnection

        Private lConnectionString As String = ""
        Private lState As ConnectionState = ConnectionState.Closed

        Public Event InfoMessage As OracleInfoMessageEventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            lConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString() As String
            Get
                Return lConnectionString
            End Get
            Set(ByVal value As String)
                lConnectionString = If(value, "")
            End Set
        End Property

        ''' <summary>The "Data Source" of the connection string.</summary>
        Public Overrides ReadOnly Property DataSource() As String
            Get
                Return ConnectionStringValue("Data Source")
            End Get
        End Property

        Public Overrides ReadOnly Property Database() As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion() As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property State() As ConnectionState
            Get
                Return lState
            End Get
        End Property

        Public Overrides Sub Open()
            Throw New OracleException(-1, "Cannot open the Oracle database '" & DataSource & "': no Oracle client on this machine.")
        End Sub

        Public Overrides Sub Close()
            lState = ConnectionState.Closed
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New OracleException(-1, "Connection is not open.")
        End Sub

        Public Shadows Function BeginTransaction() As OracleTransaction
            Return CType(BeginDbTransaction(IsolationLevel.ReadCommitted), OracleTransaction)
        End Function

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            If lState <> ConnectionState.Open Then Throw New InvalidOperationException("Connection must be open for this operation.")
            Return New OracleTransaction(Me, isolationLevel)
        End Function

        Public Shadows Function CreateCommand() As OracleCommand
            Return New OracleCommand("", Me)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return CreateCommand()
        End Function

        Public Overrides Function GetSchema(ByVal collectionName As String, ByVal restrictionValues() As String) As DataTable
            If lState <> ConnectionState.Open Then Throw New InvalidOperationException("Connection must be open for this operation.")
            Return New DataTable(collectionName)
        End Function

        Public Overrides Function GetSchema(ByVal collectionName As String) As DataTable
            Return GetSchema(collectionName, Nothing)
        End Function

        Public Overrides Function GetSchema() As DataTable
            Return GetSchema("MetaDataCollections", Nothing)
        End Function

        Private Function ConnectionStringValue(ByVal key As String) As String
            Dim lBuilder As New DbConnectionStringBuilder()
            Try
                lBuilder.ConnectionString = lConnectionString
            Catch ex As ArgumentException
                Return ""
            End Try
            If lBuilder.ContainsKey(key) Then Return CStr(lBuilder(key))
            Return ""
        End Function

        ''' <summary>Raises InfoMessage for a message of the (absent) server.</summary>
        Protected Sub OnInfoMessage(ByVal message As String)
            RaiseEvent InfoMessage(Me, New OracleInfoMessageEventArgs(message))
        End Sub
    End Class

    Public NotInheritable Class OracleTransaction
        Inherits DbTransaction

        Private ReadOnly lConnection As OracleConnection
        Private ReadOnly lIsolationLevel As IsolationLevel

        Friend Sub New(ByVal connection As OracleConnection, ByVal isolationLevel As IsolationLevel)
            lConnection = connection
            lIsolationLevel = isolationLevel
        End Sub

        Public Shadows ReadOnly Property Connection() As OracleConnection
            Get
                Return lConnection
            End Get
        End Property

        Protected Overrides ReadOnly Property DbConnection() As DbConnection
            Get
                Return lConnection
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel() As IsolationLevel
            Get
                Return lIsolationLevel
            End Get
        End Property

        Public Overrides Sub Commit()
            Throw New OracleException(-1, "Connection is not open.")
        End Sub

        Public Overrides Sub Rollback()
            Throw New OracleException(-1, "Connection is not open.")
        End Sub
    End Class

    Public NotInheritable Class OracleParameter
        Inherits DbParameter

        Private lName As String = ""
        Private lSourceColumn As String = ""
        Private lValue As Object
        Private lDirection As ParameterDirection = ParameterDirection.Input
        Private lSize As Integer
        Private lOracleDbType As OracleDbType = OracleDbType.Varchar2
        Private lDbType As DbType = DbType.String
        Private lIsNullable As Boolean
        Private lSourceColumnNullMapping As Boolean

        Public Sub New()
        End Sub

        Public Sub New(ByVal parameterName As String, ByVal value As Object)
            lName = parameterName
            lValue = value
        End Sub

        Public Sub New(ByVal parameterName As String, ByVal type As OracleDbType)
            lName = parameterName
            OracleDbType = type
        End Sub

        Public Sub New(ByVal parameterName As String, ByVal type As OracleDbType, ByVal size As Integer)
            Me.New(parameterName, type)
            lSize = size
        End Sub

        Public Property OracleDbType() As OracleDbType
            Get
                Return lOracleDbType
            End Get
            Set(ByVal value As OracleDbType)
                lOracleDbType = value
                Select Case value
                    Case OracleDbType.Int16 : lDbType = DbType.Int16
                    Case OracleDbType.Int32 : lDbType = DbType.Int32
                    Case OracleDbType.Int64 : lDbType = DbType.Int64
                    Case OracleDbType.Decimal : lDbType = DbType.Decimal
                    Case OracleDbType.Double, OracleDbType.BinaryDouble : lDbType = DbType.Double
                    Case OracleDbType.Single, OracleDbType.BinaryFloat : lDbType = DbType.Single
                    Case OracleDbType.Date, OracleDbType.TimeStamp, OracleDbType.TimeStampLTZ, OracleDbType.TimeStampTZ : lDbType = DbType.DateTime
                    Case OracleDbType.Blob, OracleDbType.Raw, OracleDbType.LongRaw, OracleDbType.BFile : lDbType = DbType.Binary
                    Case OracleDbType.Byte : lDbType = DbType.Byte
                    Case OracleDbType.Boolean : lDbType = DbType.Boolean
                    Case Else : lDbType = DbType.String
                End Select
            End Set
        End Property

        Public Overrides Property DbType() As DbType
            Get
                Return lDbType
            End Get
            Set(ByVal value As DbType)
                lDbType = value
            End Set
        End Property

        Public Overrides Property Direction() As ParameterDirection
            Get
                Return lDirection
            End Get
            Set(ByVal value As ParameterDirection)
                lDirection = value
            End Set
        End Property

        Public Overrides Property IsNullable() As Boolean
            Get
                Return lIsNullable
            End Get
            Set(ByVal value As Boolean)
                lIsNullable = value
            End Set
        End Property

        Public Overrides Property ParameterName() As String
            Get
                Return lName
            End Get
            Set(ByVal value As String)
                lName = If(value, "")
            End Set
        End Property

        Public Overrides Property Size() As Integer
            Get
                Return lSize
            End Get
            Set(ByVal value As Integer)
                lSize = value
            End Set
        End Property

        Public Overrides Property SourceColumn() As String
            Get
                Return lSourceColumn
            End Get
            Set(ByVal value As String)
                lSourceColumn = If(value, "")
            End Set
        End Property

        Public Overrides Property SourceColumnNullMapping() As Boolean
            Get
                Return lSourceColumnNullMapping
            End Get
            Set(ByVal value As Boolean)
                lSourceColumnNullMapping = value
            End Set
        End Property

        Public Overrides Property Value() As Object
            Get
                Return lValue
            End Get
            Set(ByVal value As Object)
                lValue = value
            End Set
        End Property

        Public Overrides Sub ResetDbType()
            OracleDbType = OracleDbType.Varchar2
        End Sub
    End Class

    Public NotInheritable Class OracleParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly lItems As New List(Of OracleParameter)

        Public Overloads Function Add(ByVal parameterName As String, ByVal type As OracleDbType, ByVal size As Integer) As OracleParameter
            Return Add(New OracleParameter(parameterName, type, size))
        End Function

        Public Overloads Function Add(ByVal parameterName As String, ByVal type As OracleDbType) As OracleParameter
            Return Add(New OracleParameter(parameterName, type))
        End Function

        Public Overloads Function Add(ByVal parameter As OracleParameter) As OracleParameter
            lItems.Add(parameter)
            Return parameter
        End Function

        Public Overloads Overrides Function Add(ByVal value As Object) As Integer
            lItems.Add(CType(value, OracleParameter))
            Return lItems.Count - 1
        End Function

        Default Public Shadows Property Item(ByVal index As Integer) As OracleParameter
            Get
                Return lItems(index)
            End Get
            Set(ByVal value As OracleParameter)
                lItems(index) = value
            End Set
        End Property

        Default Public Shadows Property Item(ByVal parameterName As String) As OracleParameter
            Get
                Dim i As Integer = IndexOf(parameterName)
                If i < 0 Then Throw New IndexOutOfRangeException("No parameter named " & parameterName)
                Return lItems(i)
            End Get
            Set(ByVal value As OracleParameter)
                lItems(IndexOf(parameterName)) = value
            End Set
        End Property

        Public Overrides ReadOnly Property Count() As Integer
            Get
                Return lItems.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot() As Object
            Get
                Return CType(lItems, ICollection).SyncRoot
            End Get
        End Property

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each v As Object In values
                Add(v)
            Next
        End Sub

        Public Overrides Sub Clear()
            lItems.Clear()
        End Sub

        Public Overloads Overrides Function Contains(ByVal value As Object) As Boolean
            Return lItems.Contains(TryCast(value, OracleParameter))
        End Function

        Public Overloads Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            CType(lItems, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return lItems.GetEnumerator()
        End Function

        Public Overloads Overrides Function IndexOf(ByVal value As Object) As Integer
            Return lItems.IndexOf(TryCast(value, OracleParameter))
        End Function

        Public Overloads Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return lItems.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            lItems.Insert(index, CType(value, OracleParameter))
        End Sub

        Public Overrides Sub Remove(ByVal value As Object)
            lItems.Remove(TryCast(value, OracleParameter))
        End Sub

        Public Overloads Overrides Sub RemoveAt(ByVal index As Integer)
            lItems.RemoveAt(index)
        End Sub

        Public Overloads Overrides Sub RemoveAt(ByVal parameterName As String)
            lItems.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overloads Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return lItems(index)
        End Function

        Protected Overloads Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Return Item(parameterName)
        End Function

        Protected Overloads Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            lItems(index) = CType(value, OracleParameter)
        End Sub

        Protected Overloads Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            Item(parameterName) = CType(value, OracleParameter)
        End Sub
    End Class

    Public NotInheritable Class OracleCommand
        Inherits DbCommand

        Private lCommandText As String = ""
        Private lCommandTimeout As Integer = 0
        Private lCommandType As CommandType = CommandType.Text
        Private lConnection As OracleConnection
        Private lTransaction As OracleTransaction
        Private ReadOnly lParameters As New OracleParameterCollection()
        Private lUpdatedRowSource As UpdateRowSource = UpdateRowSource.None
        Private lDesignTimeVisible As Boolean = True

        Public Sub New()
        End Sub

        Public Sub New(ByVal commandText As String)
            lCommandText = If(commandText, "")
        End Sub

        Public Sub New(ByVal commandText As String, ByVal connection As OracleConnection)
            Me.New(commandText)
            lConnection = connection
        End Sub

        Public Overrides Property CommandText() As String
            Get
                Return lCommandText
            End Get
            Set(ByVal value As String)
                lCommandText = If(value, "")
            End Set
        End Property

        Public Overrides Property CommandTimeout() As Integer
            Get
                Return lCommandTimeout
            End Get
            Set(ByVal value As Integer)
                lCommandTimeout = value
            End Set
        End Property

        Public Overrides Property CommandType() As CommandType
            Get
                Return lCommandType
            End Get
            Set(ByVal value As CommandType)
                lCommandType = value
            End Set
        End Property

        Public Shadows Property Connection() As OracleConnection
            Get
                Return lConnection
            End Get
            Set(ByVal value As OracleConnection)
                lConnection = value
            End Set
        End Property

        Protected Overrides Property DbConnection() As DbConnection
            Get
                Return lConnection
            End Get
            Set(ByVal value As DbConnection)
                lConnection = CType(value, OracleConnection)
            End Set
        End Property

        Public Shadows Property Transaction() As OracleTransaction
            Get
                Return lTransaction
            End Get
            Set(ByVal value As OracleTransaction)
                lTransaction = value
            End Set
        End Property

        Protected Overrides Property DbTransaction() As DbTransaction
            Get
                Return lTransaction
            End Get
            Set(ByVal value As DbTransaction)
                lTransaction = CType(value, OracleTransaction)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters() As OracleParameterCollection
            Get
                Return lParameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection() As DbParameterCollection
            Get
                Return lParameters
            End Get
        End Property

        Public Overrides Property DesignTimeVisible() As Boolean
            Get
                Return lDesignTimeVisible
            End Get
            Set(ByVal value As Boolean)
                lDesignTimeVisible = value
            End Set
        End Property

        Public Overrides Property UpdatedRowSource() As UpdateRowSource
            Get
                Return lUpdatedRowSource
            End Get
            Set(ByVal value As UpdateRowSource)
                lUpdatedRowSource = value
            End Set
        End Property

        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
            CheckOpen()
        End Sub

        Public Overrides Function ExecuteNonQuery() As Integer
            CheckOpen()
            Return 0
        End Function

        Public Overrides Function ExecuteScalar() As Object
            CheckOpen()
            Return Nothing
        End Function

        Public Shadows Function ExecuteReader() As OracleDataReader
            Return CType(ExecuteDbDataReader(CommandBehavior.Default), OracleDataReader)
        End Function

        Public Shadows Function ExecuteReader(ByVal behavior As CommandBehavior) As OracleDataReader
            Return CType(ExecuteDbDataReader(behavior), OracleDataReader)
        End Function

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OracleParameter()
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            CheckOpen()
            Return New OracleDataReader(New DataTable())
        End Function

        ' Only an open connection reaches a server, and none can be opened here.
        Private Sub CheckOpen()
            If lConnection Is Nothing OrElse lConnection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("Connection must be open for this operation.")
            End If
        End Sub
    End Class

    ''' <summary>A reader over the rows a command returned.</summary>
    Public NotInheritable Class OracleDataReader
        Inherits DbDataReader

        Private ReadOnly lReader As DataTableReader

        Friend Sub New(ByVal table As DataTable)
            lReader = table.CreateDataReader()
        End Sub

        Default Public Overloads Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return lReader(ordinal)
            End Get
        End Property

        Default Public Overloads Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return lReader(name)
            End Get
        End Property

        Public Overrides ReadOnly Property Depth() As Integer
            Get
                Return lReader.Depth
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount() As Integer
            Get
                Return lReader.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows() As Boolean
            Get
                Return lReader.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed() As Boolean
            Get
                Return lReader.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected() As Integer
            Get
                Return lReader.RecordsAffected
            End Get
        End Property

        Public Overrides Sub Close()
            lReader.Close()
        End Sub

        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return lReader.GetBoolean(ordinal)
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return lReader.GetByte(ordinal)
        End Function

        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return lReader.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return lReader.GetChar(ordinal)
        End Function

        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return lReader.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return lReader.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
            Return lReader.GetDateTime(ordinal)
        End Function

        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return lReader.GetDecimal(ordinal)
        End Function

        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return lReader.GetDouble(ordinal)
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return lReader.GetEnumerator()
        End Function

        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Return lReader.GetFieldType(ordinal)
        End Function

        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return lReader.GetFloat(ordinal)
        End Function

        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return lReader.GetGuid(ordinal)
        End Function

        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return lReader.GetInt16(ordinal)
        End Function

        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return lReader.GetInt32(ordinal)
        End Function

        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return lReader.GetInt64(ordinal)
        End Function

        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return lReader.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Return lReader.GetOrdinal(name)
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            Return lReader.GetSchemaTable()
        End Function

        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return lReader.GetString(ordinal)
        End Function

        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Return lReader.GetValue(ordinal)
        End Function

        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Return lReader.GetValues(values)
        End Function

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return lReader.IsDBNull(ordinal)
        End Function

        Public Overrides Function NextResult() As Boolean
            Return lReader.NextResult()
        End Function

        Public Overrides Function Read() As Boolean
            Return lReader.Read()
        End Function
    End Class

    Public NotInheritable Class OracleDataAdapter
        Inherits DbDataAdapter

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommand As OracleCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OracleConnection)
            Me.SelectCommand = New OracleCommand(selectCommandText, selectConnection)
        End Sub

        Public Shadows Property SelectCommand() As OracleCommand
            Get
                Return CType(MyBase.SelectCommand, OracleCommand)
            End Get
            Set(ByVal value As OracleCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        Public Shadows Property InsertCommand() As OracleCommand
            Get
                Return CType(MyBase.InsertCommand, OracleCommand)
            End Get
            Set(ByVal value As OracleCommand)
                MyBase.InsertCommand = value
            End Set
        End Property

        Public Shadows Property UpdateCommand() As OracleCommand
            Get
                Return CType(MyBase.UpdateCommand, OracleCommand)
            End Get
            Set(ByVal value As OracleCommand)
                MyBase.UpdateCommand = value
            End Set
        End Property

        Public Shadows Property DeleteCommand() As OracleCommand
            Get
                Return CType(MyBase.DeleteCommand, OracleCommand)
            End Get
            Set(ByVal value As OracleCommand)
                MyBase.DeleteCommand = value
            End Set
        End Property
    End Class

End Namespace
