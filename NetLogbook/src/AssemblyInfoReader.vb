Imports System.Reflection

''' <summary>
''' Each getter reads the assembly that defines MainForm2, so the values always describe the
''' application's assembly, whichever assembly calls this class.
''' </summary>
Public NotInheritable Class AssemblyInfoReader

    Private ReadOnly ApplicationType As Type = GetType(MainForm2)

    Public Function GetAssemblyName() As String
        Return ApplicationType.Assembly().GetName.Name
    End Function

    Public Function GetAssemblyFullName() As String
        ' The full name adds version, culture and public key token to the simple name returned
        ' above.
        Return ApplicationType.Assembly.GetName.FullName
    End Function

    Public Function GetCodeBase() As String
        Return ApplicationType.Assembly.CodeBase
    End Function

    Public Function GetCopyright() As String
        Dim attribType As Type = GetType(AssemblyCopyrightAttribute)
        ' When the assembly has no such attribute, the empty array makes index (0) throw; the same
        ' holds for the getters below.
        Return CType(ApplicationType.Assembly.GetCustomAttributes(attribType, False)(0), AssemblyCopyrightAttribute).Copyright
    End Function

    '/// <summary>
    '/// Retrieves the company associated with the Assembly.
    '/// </summary>
    Public Function GetCompany() As String
        Dim attribType As Type = GetType(AssemblyCompanyAttribute)
        Return CType(ApplicationType.Assembly.GetCustomAttributes(attribType, False)(0), AssemblyCompanyAttribute).Company
    End Function

    '/// <summary>
    '/// Retrieves the description associated with the Assembly.
    '/// </summary>
    Public Function GetDescription() As String
        Dim attribType As Type = GetType(AssemblyDescriptionAttribute)
        Return CType(ApplicationType.Assembly.GetCustomAttributes(attribType, False)(0), AssemblyDescriptionAttribute).Description
    End Function

    '/// <summary>
    '/// Retrieves the product associated with the Assembly.
    '/// </summary>
    Public Function GetProduct() As String
        Dim attribType As Type = GetType(AssemblyProductAttribute)
        Return CType(ApplicationType.Assembly.GetCustomAttributes(attribType, False)(0), AssemblyProductAttribute).Product
    End Function

    '/// <summary>
    '/// Retrieves the title associated with the Assembly.
    '/// </summary>
    Public Function GetTitle() As String
        Dim attribType As Type = GetType(AssemblyTitleAttribute)
        Return CType(ApplicationType.Assembly.GetCustomAttributes(attribType, False)(0), AssemblyTitleAttribute).Title
    End Function
    '/// <summary>
    '/// Retrieves the version associated with the Assembly.
    '/// </summary>
    Public Function GetVersion() As String
        Return ApplicationType.Assembly.GetName.Version.ToString()
    End Function

End Class
