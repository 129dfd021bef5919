' Exposes one string from the assembly's embedded "Admin.My_Project.Resources" set through a
' shared ResourceManager created on first use. Every lookup passes the shared Culture value, so
' setting Culture changes which localized entry LookupString returns.
Option Strict On
Option Explicit On


<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Friend Class Resources2
    
    ''' <summary>
    ''' Stays Nothing until Manager is first read, then holds the manager that every later lookup
    ''' reuses.
    ''' </summary>
    Private Shared resourceMan As Global.System.Resources.ResourceManager
    
    ''' <summary>
    ''' Nothing by default, in which case GetString uses the current thread's CurrentUICulture.
    ''' </summary>
    Private Shared resourceCulture As Global.System.Globalization.CultureInfo
    
    Friend Sub New()
    End Sub
    
    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared ReadOnly Property Manager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                ' The base name must match the embedded resource's manifest name, or GetString
                ' throws MissingManifestResourceException when a lookup runs.
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Admin.My_Project.Resources", GetType(Resources2).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property
    
    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
    '''  resource lookups using this strongly typed resource class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set
            ' Assigning Nothing returns lookups to the thread's UI culture.
            resourceCulture = value
        End Set
    End Property
    
    Friend Shared ReadOnly Property LookupString() As String
        Get
            ' GetString returns Nothing if this key is absent for the culture and all its
            ' fallbacks.
            Return Manager.GetString("h7ITc79igs0Hn8DoS0nDTot9oSyo4znM70onrYnu4fhL"& _ 
                    "sISgsNXVsH/qv0cuxkkuU3ndqpufkqXUbUDb7hFbdmlOa8ge7GqUM1GSTy", resourceCulture)
        End Get
    End Property
End Class
