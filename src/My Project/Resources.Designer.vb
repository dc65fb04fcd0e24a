'------------------------------------------------------------------------------
' Typed access to the resources in My Project\Resources.resx. Written by hand, not by a
' code generator: add a property here when a resource is added to Resources.resx.
'
' The .resx is embedded as "SampleCRMApplication.Resources.resources" (the root namespace and
' the file name, as Visual Basic names embedded resources), which is the base name below.
'------------------------------------------------------------------------------

Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' The application's own resources (My Project\Resources.resx).
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode(), _
     Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        ''' <summary>
        ''' The resource manager that reads the embedded Resources.resx.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("SampleCRMApplication.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        ''' <summary>
        ''' The culture that the lookups below use; Nothing means the current UI culture.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        ''' <summary>
        ''' The image of a group of people (the customer browse's header image). A new Bitmap on
        ''' every call.
        ''' </summary>
        Friend ReadOnly Property Group() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Group", resourceCulture)
                Return CType(obj, Global.System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
