Public Class AssemblyInfo
    Private strVersion As String = "1.0.0.0"

    Private myType As Type = GetType(frmMain)

    Public ReadOnly Property AsmName() As String
        Get
            Return myType.Assembly.GetName().Name
        End Get
    End Property

    Public ReadOnly Property AsmFullName() As String
        Get
            Return myType.Assembly.GetName().FullName
        End Get
    End Property

    Public ReadOnly Property CodeBase() As String
        Get
            Return myType.Assembly.CodeBase
        End Get
    End Property

    Public ReadOnly Property Company() As String
        Get
            Dim attributes As Object() = myType.Assembly.GetCustomAttributes(GetType(System.Reflection.AssemblyCompanyAttribute), False)
            Dim companyAttribute As System.Reflection.AssemblyCompanyAttribute = DirectCast(attributes(0), System.Reflection.AssemblyCompanyAttribute)
            Return companyAttribute.Company
        End Get
    End Property

    Public ReadOnly Property Copyright() As String
        Get
            Dim attributes As Object() = myType.Assembly.GetCustomAttributes(GetType(System.Reflection.AssemblyCopyrightAttribute), False)
            Dim copyrightAttribute As System.Reflection.AssemblyCopyrightAttribute = DirectCast(attributes(0), System.Reflection.AssemblyCopyrightAttribute)
            Return copyrightAttribute.Copyright
        End Get
    End Property

    Public ReadOnly Property Description() As String
        Get
            Dim attributes As Object() = myType.Assembly.GetCustomAttributes(GetType(System.Reflection.AssemblyDescriptionAttribute), False)
            Dim descriptionAttribute As System.Reflection.AssemblyDescriptionAttribute = DirectCast(attributes(0), System.Reflection.AssemblyDescriptionAttribute)
            Return descriptionAttribute.Description
        End Get
    End Property

    Public ReadOnly Property Product() As String
        Get
            Dim attributes As Object() = myType.Assembly.GetCustomAttributes(GetType(System.Reflection.AssemblyProductAttribute), False)
            Dim productAttribute As System.Reflection.AssemblyProductAttribute = DirectCast(attributes(0), System.Reflection.AssemblyProductAttribute)
            Return productAttribute.Product
        End Get
    End Property

    Public ReadOnly Property Title() As String
        Get
            Dim attributes As Object() = myType.Assembly.GetCustomAttributes(GetType(System.Reflection.AssemblyTitleAttribute), False)
            Dim titleAttribute As System.Reflection.AssemblyTitleAttribute = DirectCast(attributes(0), System.Reflection.AssemblyTitleAttribute)
            Return titleAttribute.Title
        End Get
    End Property

    Public ReadOnly Property Version() As String
        Get
            Return strVersion
        End Get
    End Property
End Class
