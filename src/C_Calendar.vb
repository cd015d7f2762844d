''' <summary>
''' Unknow is 0, so a DBType variable that is never assigned reads as Unknow by default.
''' </summary>
Public Enum DBType
    MSSQL = 1
    Access = 2
    Postgres = 3
    SQLite = 4
    Oracle = 5
    Unknow = 0
End Enum
''' <summary>
''' AddNew is 0, so an unassigned FormMode value defaults to AddNew.
''' </summary>
Public Enum FormMode
    AddNew = 0
    Update = 1
    Delete = 2
    Browse = 3
    Print = 4
    Init = 5
End Enum


#Region "Interface Object"
''' <summary>
''' Unknown is 3 rather than 0, so an unassigned FitsDataType defaults to Text.
''' </summary>
Public Enum FitsDataType
    Text = 0
    Numeric = 1
    DateTime = 2
    Unknown = 3
End Enum
Public Interface IRecordSetBase
    ''' <summary>
    ''' Both Item overloads return String, whatever DataType reports for the column.
    ''' </summary>
    ReadOnly Property Item(ByVal Index As Integer) As String
    ReadOnly Property Item(ByVal FieldName As String) As String
    ReadOnly Property EOF() As Boolean
    Function MoveNext() As Boolean
    Function MovePrevious() As Boolean
    Function MoveLast() As Boolean
    Function MoveFirst() As Boolean
    ReadOnly Property FieldCount() As Integer
    ReadOnly Property DataType(ByVal Index As Integer) As FitsDataType
    ReadOnly Property IndexOf(ByVal psFieldName As String) As Integer
    ReadOnly Property IsNull() As Boolean

    Function WriteToFile(ByVal psFileName As String, Optional ByVal psTableName As String = "", Optional ByVal pbAppend As Boolean = False, Optional ByVal pbQuot As Boolean = True, Optional ByVal psSeparator As String = ",") As Boolean
    ''' <summary>
    ''' Same as the overload above, but the caller chooses the text encoding.
    ''' </summary>
    Function WriteToFile(ByVal psFileName As String, ByVal pEncoding As System.Text.Encoding, Optional ByVal psTableName As String = "", Optional ByVal pbAppend As Boolean = False, Optional ByVal pbQuot As Boolean = True, Optional ByVal psSeparator As String = ",") As Boolean
    ''' <summary>
    ''' Uses the same defaults as WriteToFile: values quoted, comma separator.
    ''' </summary>
    Function WriteToLine(Optional ByVal pbQuot As Boolean = True, Optional ByVal psSeparator As String = ",") As String
    Function WriteToCSV(ByVal psFileName As String, Optional ByVal psTableName As String = "", Optional ByVal pbAppend As Boolean = False) As Boolean
End Interface

Public Interface IConnection
    ''' <summary>
    ''' piRecAffected is ByRef, so a caller must pass a variable to receive the count; if it is
    ''' omitted, the value is discarded.
    ''' </summary>
    Function Execute(Optional ByVal psSQL As String = "", Optional ByRef piRecAffected As Integer = 0) As IRecordSetBase
End Interface

#End Region
