' Stands in for the VBA functions Jet SQL lets a statement call (CDbl, CDate, DateValue), as SQLite
' functions. A Jet date is a Double (the OLE Automation date), so CDATE and DATEVALUE give one.
' Dates held as text are read as the program writes them (dd.MM.yyyy HH:mm:ss), as the current
' culture writes them (a Date joined into the SQL text) or as Mono.Data.Sqlite stores a DateTime.
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Module JetDate

        Function ToOADate(value As Object) As Object
            If TypeOf value Is String Then
                Dim d As Date
                If Date.TryParseExact(CStr(value), {"dd.MM.yyyy HH:mm:ss", "dd.MM.yyyy"}, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d.ToOADate()
                Return Date.Parse(CStr(value), CultureInfo.CurrentCulture).ToOADate()
            End If
            If value Is Nothing OrElse IsDBNull(value) Then Return DBNull.Value
            Return Convert.ToDouble(value, CultureInfo.InvariantCulture)
        End Function

    End Module

    <SqliteFunction(Name:="CDBL", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetCDbl
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            Dim number As Double
            If TypeOf args(0) Is String AndAlso Double.TryParse(CStr(args(0)), NumberStyles.Float, CultureInfo.CurrentCulture, number) Then Return number
            Return ToOADate(args(0))
        End Function
    End Class

    <SqliteFunction(Name:="CDATE", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetCDate
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            Return ToOADate(args(0))
        End Function
    End Class

    <SqliteFunction(Name:="DATEVALUE", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetDateValue
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            Dim d As Object = ToOADate(args(0))
            If IsDBNull(d) Then Return d
            Return Math.Floor(CDbl(d))
        End Function
    End Class

End Namespace
