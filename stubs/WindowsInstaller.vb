' Stand-in for Windows Installer automation (ProgId "WindowsInstaller.Installer"), with only the
' members Main1 calls. It reads packages by handing on to msitools: "msiinfo export <package>
' <table>" prints a table as IDT text, and a view applies its SQL's column list and an optional
' WHERE `column` = ? parameter, taken from field 1 of the record given to Execute.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

Namespace WindowsInstaller

    <ProgId("WindowsInstaller.Installer")>
    Public Class Installer
        ''' <summary>
        ''' OpenMode is ignored and the path is not opened here, unlike Windows Installer, which
        ''' fails at once on an unreadable package; this stub fails only at Execute.
        ''' </summary>
        Public Function OpenDatabase(ByVal DatabasePath As String, ByVal OpenMode As Object) As Database
            Return New Database(DatabasePath)
        End Function

        Public Function CreateRecord(ByVal Count As Integer) As Record
            Return New Record(New String(Count - 1) {})
        End Function
    End Class

    Public Class Database
        Private ReadOnly packagePath As String

        Friend Sub New(ByVal packagePath As String)
            Me.packagePath = packagePath
        End Sub

        Public Function OpenView(ByVal Sql As String) As View
            Return New View(packagePath, Sql)
        End Function
    End Class

    Public Class View
        ''' <summary>
        ''' Only a one-table SELECT with at most one WHERE column = ? parses, while Windows
        ''' Installer also accepts joins and ORDER BY.
        ''' </summary>
        Private Shared ReadOnly Query As New Regex(
            "^\s*SELECT\s+(?<columns>.+?)\s+FROM\s+`?(?<table>\w+)`?(?:\s+WHERE\s+`?(?<column>\w+)`?\s*=\s*\?)?\s*$",
            RegexOptions.IgnoreCase)
        Private ReadOnly packagePath As String
        Private ReadOnly sqlMatch As Match
        Private ReadOnly rows As New Queue(Of Record)

        Friend Sub New(ByVal packagePath As String, ByVal sql As String)
            sqlMatch = Query.Match(sql)
            If Not sqlMatch.Success Then Throw New COMException("OpenView,Sql: " & sql)
            Me.packagePath = packagePath
        End Sub

        Public Sub Execute(Optional ByVal Params As Record = Nothing)
            Dim lines() As String = Export(sqlMatch.Groups("table").Value)
            Dim names() As String = lines(0).Split(ControlChars.Tab)
            Dim selected As New List(Of Integer)
            For Each column As String In sqlMatch.Groups("columns").Value.Split(","c)
                selected.Add(ColumnIndex(names, column))
            Next
            Dim whereIndex As Integer = -1
            If sqlMatch.Groups("column").Success Then whereIndex = ColumnIndex(names, sqlMatch.Groups("column").Value)
            rows.Clear()
            ' Lines 1 and 2 hold the column types and the table's name and keys.
            For Each line As String In lines.Skip(3)
                Dim fields() As String = line.Split(ControlChars.Tab)
                If whereIndex >= 0 AndAlso fields(whereIndex) <> Params.StringData(1) Then Continue For
                rows.Enqueue(New Record(selected.Select(Function(i) fields(i)).ToArray()))
            Next
        End Sub

        ''' <summary>The next row, or Nothing after the last.</summary>
        Public Function Fetch() As Record
            Return If(rows.Count = 0, Nothing, rows.Dequeue())
        End Function

        ''' <summary>Drops the rows not yet fetched.</summary>
        Public Sub Close()
            rows.Clear()
        End Sub

        Private Shared Function ColumnIndex(ByVal names() As String, ByVal column As String) As Integer
            Dim index As Integer = Array.IndexOf(names, column.Trim().Trim("`"c))
            If index < 0 Then Throw New COMException("Execute: no column " & column)
            Return index
        End Function

        Private Function Export(ByVal table As String) As String()
            Dim start As New ProcessStartInfo("msiinfo", "export """ & packagePath & """ " & table) With {
                .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
            Using msiinfo As Process = Process.Start(start)
                Dim output As String = msiinfo.StandardOutput.ReadToEnd()
                Dim errors As String = msiinfo.StandardError.ReadToEnd()
                msiinfo.WaitForExit()
                If msiinfo.ExitCode <> 0 Then Throw New COMException("Execute: " & errors.Trim())
                Return output.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            End Using
        End Function
    End Class

    Public Class Record
        Private ReadOnly fields() As String

        Friend Sub New(ByVal fields() As String)
            Me.fields = fields
        End Sub

        ''' <summary>Fields are numbered from 1.</summary>
        Public Property StringData(ByVal Field As Integer) As String
            Get
                ' No field 0 is kept, so StringData(0) throws, whereas Windows Installer records
                ' have a field 0.
                Return fields(Field - 1)
            End Get
            Set(ByVal value As String)
                fields(Field - 1) = value
            End Set
        End Property
    End Class

End Namespace
