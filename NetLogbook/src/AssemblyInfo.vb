Imports System.Reflection


Public Class AssemblyInfo

    Private myType As System.Type
    Public Sub New()
        myType = GetType(MainForm2)
    End Sub

    Public ReadOnly Property AsmName() As String
        Get
            Return myType.Assembly.GetName().Name.ToString()
        End Get
    End Property

    Public ReadOnly Property AsmFQName() As String
        Get
            Return myType.Assembly.GetName().FullName.ToString()
        End Get
    End Property

    Public ReadOnly Property CodeBase() As String
        Get
            Return myType.Assembly.CodeBase
        End Get
    End Property

    Public ReadOnly Property Copyright() As String
        Get
            'Get the attribute from the assembly
            Dim myAtt As AssemblyCopyrightAttribute = _
                     CType(myType.Assembly.GetCustomAttributes( _
                     GetType(AssemblyCopyrightAttribute), False)(0), _
                     AssemblyCopyrightAttribute)
            'Retrieve the Copyright property and  
            '   ...Return it
            Return myAtt.Copyright
        End Get
    End Property

    Public ReadOnly Property Company() As String
        Get
            'Get the attribute from the assembly
            Dim myAtt As AssemblyCompanyAttribute = _
                     CType(myType.Assembly.GetCustomAttributes( _
                     GetType(AssemblyCompanyAttribute), False)(0), _
                    AssemblyCompanyAttribute)
            'Retrieve the Company Property and  
            '   ...Return it
            Return myAtt.Company
        End Get
    End Property

    Public ReadOnly Property Description() As String
        Get
            'Get the attribute from the assembly
            Dim myAtt As AssemblyDescriptionAttribute = _
                     CType(myType.Assembly.GetCustomAttributes( _
                     GetType(AssemblyDescriptionAttribute), False)(0), _
                    AssemblyDescriptionAttribute)
            'Retrieve the Description Property and  
            '   ...Return it
            Return myAtt.Description
        End Get
    End Property

    Public ReadOnly Property Product() As String
        Get
            'Get the attribute from the assembly
            Dim myAtt As AssemblyProductAttribute = _
                     CType(myType.Assembly.GetCustomAttributes( _
                     GetType(AssemblyProductAttribute), False)(0), _
                    AssemblyProductAttribute)
            'Retrieve the Product Property and  
            '   ...Return it
            Return myAtt.Product
        End Get
    End Property

    Public ReadOnly Property Title() As String
        Get
            'Get the attribute from the assembly
            Dim myAtt As AssemblyTitleAttribute = _
                     CType(myType.Assembly.GetCustomAttributes( _
                     GetType(AssemblyTitleAttribute), False)(0), _
                    AssemblyTitleAttribute)
            'Retrieve the Title Property and  
            '   ...Return it
            Return myAtt.Title
        End Get
    End Property

    Public ReadOnly Property Version() As String
        Get
            Return myType.Assembly.GetName().Version.ToString()
        End Get
    End Property

End Class
