Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Class LocalizedResources

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("CALDATO.Termostrisce.UI.LocalizedResources", GetType(LocalizedResources).Assembly)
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
            Set(value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend Shared ReadOnly Property strCheckOnLineUpdates() As String
            Get
                Return ResourceManager.GetString("strCheckOnLineUpdates", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property strClose() As String
            Get
                Return ResourceManager.GetString("strClose", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property strComponents() As String
            Get
                Return ResourceManager.GetString("strComponents", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property strECAppDesc() As String
            Get
                Return ResourceManager.GetString("strECAppDesc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property strErrorSavingProject() As String
            Get
                Return ResourceManager.GetString("strErrorSavingProject", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property strExitFrom() As String
            Get
                Return ResourceManager.GetString("strExitFrom", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property strGoOnLineHelp() As String
            Get
                Return ResourceManager.GetString("strGoOnLineHelp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property strNew() As String
            Get
                Return ResourceManager.GetString("strNew", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property strOpen() As String
            Get
                Return ResourceManager.GetString("strOpen", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property strOptions() As String
            Get
                Return ResourceManager.GetString("strOptions", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property strRecentProjects() As String
            Get
                Return ResourceManager.GetString("strRecentProjects", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property strSave() As String
            Get
                Return ResourceManager.GetString("strSave", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property strSaveAs() As String
            Get
                Return ResourceManager.GetString("strSaveAs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property strSend() As String
            Get
                Return ResourceManager.GetString("strSend", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property strSupport() As String
            Get
                Return ResourceManager.GetString("strSupport", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property strWarning() As String
            Get
                Return ResourceManager.GetString("strWarning", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property strWrongProjectVersion() As String
            Get
                Return ResourceManager.GetString("strWrongProjectVersion", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
