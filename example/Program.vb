''' <summary>
''' A caller of AP209: prints each enum left unassigned, then set.
''' </summary>
Module Program
    Sub Main()
        Dim eDB As AP209.DBType
        Dim eMode As AP209.FormMode
        Dim eType As AP209.FitsDataType
        Console.WriteLine("{0} {1} {2}", eDB, eMode, eType)
        eDB = AP209.DBType.SQLite
        eMode = AP209.FormMode.Browse
        eType = AP209.FitsDataType.Numeric
        Console.WriteLine("{0} {1} {2}", eDB, eMode, eType)
    End Sub
End Module
