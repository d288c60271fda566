' Stand-in for WMI's Win32_Product class and for the GetObject("winmgmts:...") moniker, which
' Mono cannot bind. The module sits in the program's root namespace, so Main1's unqualified
' GetObject calls reach it before Microsoft.VisualBasic's. Installed products are read from
' products.txt beside the program: one product a line, caption and identifying number
' separated by a tab.
Imports System.IO
Imports System.Text.RegularExpressions

Namespace Windows_Installer_Command_Builder

    Public Module WmiMoniker
        Public Function GetObject(ByVal PathName As String) As Object
            If PathName.StartsWith("winmgmts:", StringComparison.OrdinalIgnoreCase) Then
                Return New SWbemServices()
            End If
            Return Interaction.GetObject(PathName)
        End Function
    End Module

    Public Class SWbemServices
        Private Shared ReadOnly Query As New Regex(
            "^\s*select\s+(?<props>[\w\s,]+?)\s+from\s+(?<class>\w+)" &
            "(?:\s+where\s+(?<prop>\w+)\s*=\s*'(?<value>(?:[^'\\]|\\.)*)')?\s*$",
            RegexOptions.IgnoreCase)

        ''' <summary>Runs a WQL query on Win32_Product: the selected properties, and an optional
        ''' where property = 'literal' filter with \\ and \' escapes.</summary>
        Public Function ExecQuery(ByVal strQuery As String) As Object
            Dim m As Match = Query.Match(strQuery)
            If Not m.Success OrElse Not m.Groups("class").Value.Equals("Win32_Product", StringComparison.OrdinalIgnoreCase) Then
                Throw New ArgumentException("Invalid query: " & strQuery)
            End If
            Dim selected As New List(Of String)
            For Each name As String In m.Groups("props").Value.Split(","c)
                selected.Add(Win32_Product.PropertyName(name.Trim()))
            Next
            Dim filterProp As String = Nothing
            Dim filterValue As String = Nothing
            If m.Groups("prop").Success Then
                filterProp = Win32_Product.PropertyName(m.Groups("prop").Value)
                filterValue = Regex.Replace(m.Groups("value").Value, "\\(.)", "$1")
            End If
            Dim found As New List(Of Win32_Product)
            Dim dataFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "products.txt")
            For Each line As String In File.ReadAllLines(dataFile)
                Dim fields() As String = line.Split(ControlChars.Tab)
                If fields.Length < 2 Then Continue For
                Dim product As New Win32_Product(fields(0), fields(1))
                If filterProp IsNot Nothing AndAlso Not String.Equals(product.Value(filterProp), filterValue, StringComparison.OrdinalIgnoreCase) Then Continue For
                found.Add(product.OnlyWith(selected))
            Next
            Return found
        End Function
    End Class

    ''' <summary>One installed product. Properties left out of the query's select list are
    ''' Nothing, as WMI leaves them.</summary>
    Public Class Win32_Product
        Public Property Caption As String
        Public Property IdentifyingNumber As String

        Public Sub New(ByVal caption As String, ByVal identifyingNumber As String)
            Me.Caption = caption
            Me.IdentifyingNumber = identifyingNumber
        End Sub

        Friend Shared Function PropertyName(ByVal name As String) As String
            For Each known As String In {"Caption", "IdentifyingNumber"}
                If known.Equals(name, StringComparison.OrdinalIgnoreCase) Then Return known
            Next
            Throw New ArgumentException("Invalid property: " & name)
        End Function

        Friend Function Value(ByVal name As String) As String
            Return If(name = "Caption", Caption, IdentifyingNumber)
        End Function

        Friend Function OnlyWith(ByVal selected As List(Of String)) As Win32_Product
            Return New Win32_Product(If(selected.Contains("Caption"), Caption, Nothing),
                                     If(selected.Contains("IdentifyingNumber"), IdentifyingNumber, Nothing))
        End Function
    End Class

End Namespace
