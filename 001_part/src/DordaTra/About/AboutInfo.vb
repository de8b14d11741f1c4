Option Explicit On

Imports System
Imports Microsoft.VisualBasic
Imports System.Reflection

Namespace DordaTra.About
Public Class AboutInfo
    Private m_Title As String
    Private m_Description As String

    Private m_Product As String
    Private m_Copyright As String

    Private m_Version As String

    Private m_User As String
    Private m_Organization As String

    Private m_Image As Image
    Private m_Icon As Icon


    ''' <summary>
    ''' Starts as a fixed prefix followed by strReleaseDate, which is resolved outside this class;
    ''' the Alarm setter can replace the whole text.
    ''' </summary>
    Private m_Alarm As String = "晨星制造  " & strReleaseDate

    Private Const TEXT_DECLARE As String = "关于 {0}"

    Private Const PRODUCT_DECLARE As String = "{0}  版本  {1}" & vbCrLf & _
        "版权所有 {2} 。  保留所有权利"

    ''' <summary>
    ''' Yields the user on the first line and the organization on the second.
    ''' </summary>
    Private Const AUTHORIZATION_DECLARE As String = "{0}" & vbCrLf & _
        "{1}"

    Private mMainForm As Form

    ''' <summary>
    ''' Holds String() pairs of assembly name and version, filled once in Initialize and exposed
    ''' through AssemblyItems.
    ''' </summary>
    Private mAssemblyNameVersion As ArrayList
    ''' <summary>
    ''' MainForm must not be Nothing. Every value is read once here, so later changes to the
    ''' assemblies or the environment are not reflected.
    ''' </summary>
    Public Sub New(ByVal MainForm As Form)
        ' This must be set before Initialize runs, because Initialize reads the form's type from
        ' it.
        mMainForm = MainForm
        Initialize()
    End Sub

    Private Sub Initialize()
        Dim objType As Type
        Dim objMainFormAssembly As Assembly
        Dim objAttribute() As Object
        Dim vTitleAttribute As AssemblyTitleAttribute
        Dim vDescriptionAttribute As AssemblyDescriptionAttribute
        Dim vCopyrightAttribute As AssemblyCopyrightAttribute
        Dim objAssemblies() As AssemblyName
        Dim objAssembly As AssemblyName

        mAssemblyNameVersion = New ArrayList
        ' These are the libraries referenced by the assembly holding this class, which need not be
        ' the main form's assembly.
        objAssemblies = Reflection.Assembly.GetExecutingAssembly.GetReferencedAssemblies
        For Each objAssembly In objAssemblies
            ' Each entry is a two-element string array of name and version.
            mAssemblyNameVersion.Add(New String() {objAssembly.Name, _
                objAssembly.Version.ToString})
        Next


        objType = mMainForm.GetType
        objMainFormAssembly = objType.Assembly
        objAttribute = objMainFormAssembly.GetCustomAttributes(GetType(AssemblyTitleAttribute), False)
        vTitleAttribute = CType(objAttribute(0), AssemblyTitleAttribute)
        m_Title = vTitleAttribute.Title

        objAttribute = objMainFormAssembly.GetCustomAttributes(GetType(AssemblyDescriptionAttribute), False)
        vDescriptionAttribute = CType(objAttribute(0), AssemblyDescriptionAttribute)
        m_Description = vDescriptionAttribute.Description

        objAttribute = objMainFormAssembly.GetCustomAttributes(GetType(AssemblyCopyrightAttribute), False)
        vCopyrightAttribute = CType(objAttribute(0), AssemblyCopyrightAttribute)
        m_Copyright = vCopyrightAttribute.Copyright

        m_Version = objMainFormAssembly.GetName.Version.ToString

        ' These are only defaults; the User and Organization setters replace them before
        ' Authorization is read.
        m_User = Environment.UserName
        m_Organization = System.Environment.MachineName


    End Sub

    Public ReadOnly Property Description() As String
        Get
            Return m_Description
        End Get
    End Property
    ''' <summary>
    ''' This is write-only, so its value can be seen only through Authorization.
    ''' </summary>
    Public WriteOnly Property User() As String
        Set(ByVal Value As String)
            m_User = Value
        End Set
    End Property
    Public WriteOnly Property Organization() As String
        Set(ByVal Value As String)
            m_Organization = Value
        End Set
    End Property
    Public Property Image() As Image
        Get
            Return m_Image
        End Get
        Set(ByVal Value As Image)
            m_Image = Value
        End Set
    End Property
    Public Property Icon() As Icon
        Get
            Return m_Icon
        End Get
        Set(ByVal Value As Icon)
            m_Icon = Value
        End Set
    End Property
    Public Property Alarm() As String
        Get
            Return m_Alarm
        End Get
        Set(ByVal Value As String)
            m_Alarm = Value
        End Set
    End Property

    ''' <summary>
    ''' The elements are typed as Object, so callers must cast each one to String() to read the name
    ''' and version.
    ''' </summary>
    Public ReadOnly Property AssemblyItems() As Array
        Get
            ' Each call returns a new array of the name and version pairs.
            Return mAssemblyNameVersion.ToArray
        End Get
    End Property

    Public ReadOnly Property Text() As String
        Get
            Return String.Format(TEXT_DECLARE, m_Title)
        End Get
    End Property
    Public ReadOnly Property Product() As String
        Get
            Return String.Format(PRODUCT_DECLARE, m_Title, m_Version, m_Copyright)
        End Get
    End Property

    Public ReadOnly Property Authorization() As String
        Get
            ' Because this is formatted on each read, setting User or Organization after
            ' construction changes the next result.
            Return String.Format(AUTHORIZATION_DECLARE, m_User, m_Organization)

        End Get
    End Property
End Class
End Namespace
