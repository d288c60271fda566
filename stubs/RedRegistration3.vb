' Stand-in for the outside RedRegistration3 licensing component, with only the members that
' Main1_Load calls. It is a licence stand-in, so it always refuses: InitRegistration reports a
' loaded component (2810), and no file, key or setting ever makes Registered() True.
Namespace RedRegistration3

    Public Interface RedReg3
        Function InitRegistration(ByVal developerName As String, ByVal companyName As String, ByVal productKey As String) As Integer
        Sub LoadRegistrationFromFile(ByVal path As String)
        Function Registered() As Boolean
        ReadOnly Property UserName() As String
        ReadOnly Property CompanyName() As String
        ReadOnly Property RegCode() As String
    End Interface

    Public Class RedReg3Class
        Implements RedReg3

        Public Function InitRegistration(ByVal developerName As String, ByVal companyName As String, ByVal productKey As String) As Integer Implements RedReg3.InitRegistration
            Return 2810
        End Function

        ' The licence file is never read: nothing it holds can register the product.
        Public Sub LoadRegistrationFromFile(ByVal path As String) Implements RedReg3.LoadRegistrationFromFile
        End Sub

        Public Function Registered() As Boolean Implements RedReg3.Registered
            Return False
        End Function

        Public ReadOnly Property UserName() As String Implements RedReg3.UserName
            Get
                Return ""
            End Get
        End Property

        Public ReadOnly Property CompanyName() As String Implements RedReg3.CompanyName
            Get
                Return ""
            End Get
        End Property

        Public ReadOnly Property RegCode() As String Implements RedReg3.RegCode
            Get
                Return ""
            End Get
        End Property
    End Class

End Namespace
