''' <summary>
''' Stands behind IRecordSetBase or IConnection and keeps the last member called, with its arguments.
''' </summary>
Public Class Recorder
    Inherits DispatchProxy
    ''' <summary>
    ''' Shared, so every proxy writes this one field and each assertion must read it straight after
    ''' its call.
    ''' </summary>
    Public Shared Called As String

    Protected Overrides Function Invoke(ByVal pMethod As MethodInfo, ByVal pArgs As Object()) As Object
        ' Builds "name p1=v1,p2=v2" in declared parameter order; property getters show as
        ' get_Item.
        Called = pMethod.Name & " " & String.Join(",", pMethod.GetParameters().Select(Function(p) p.Name & "=" & pArgs(p.Position)))
        Return Nothing
    End Function
End Class

Public Class C_CalendarTests
    <Fact>
    Public Sub DBTypeValuesAndUnassigned()
        Dim eDB As AP209.DBType
        ' An unassigned enum variable holds 0, so this pins Unknow as the zero member.
        Assert.Equal(AP209.DBType.Unknow, eDB)
        ' Casting 0 to 5 and joining the names pins both order and numbering; an unnamed number
        ' would print as digits.
        Assert.Equal("Unknow MSSQL Access Postgres SQLite Oracle", String.Join(" ", Enumerable.Range(0, 6).Select(Function(i) CType(i, AP209.DBType))))
    End Sub

    <Fact>
    Public Sub FormModeValuesAndUnassigned()
        Dim eMode As AP209.FormMode
        Assert.Equal(AP209.FormMode.AddNew, eMode)
        Assert.Equal("AddNew Update Delete Browse Print Init", String.Join(" ", Enumerable.Range(0, 6).Select(Function(i) CType(i, AP209.FormMode))))
    End Sub

    <Fact>
    Public Sub FitsDataTypeValuesAndUnassigned()
        Dim eType As AP209.FitsDataType
        Assert.Equal(AP209.FitsDataType.Text, eType)
        Assert.Equal("Text Numeric DateTime Unknown", String.Join(" ", Enumerable.Range(0, 4).Select(Function(i) CType(i, AP209.FitsDataType))))
    End Sub

    <Fact>
    Public Sub ItemPicksOverloadAndExecutePassesDefaults()
        Dim rs = DispatchProxy.Create(Of AP209.IRecordSetBase, Recorder)()
        Dim s = rs.Item(0)
        Assert.Equal("get_Item Index=0", Recorder.Called)
        s = rs.Item("name")
        ' Parameter names Index versus FieldName show which Item overload each argument type
        ' selected.
        Assert.Equal("get_Item FieldName=name", Recorder.Called)
        ' Called with no arguments, so the recorded values come from Execute's optional-parameter
        ' defaults.
        DispatchProxy.Create(Of AP209.IConnection, Recorder)().Execute()
        Assert.Equal("Execute psSQL=,piRecAffected=0", Recorder.Called)
    End Sub
End Class
