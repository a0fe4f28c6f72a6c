Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource module, for looking up localized strings.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this module.
        '''</summary>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Squirrel.LicenceChecker.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Name: .
        '''</summary>
        Friend ReadOnly Property UI_PROJECT_NAME() As String
            Get
                Return ResourceManager.GetString("UI_PROJECT_NAME")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Description: .
        '''</summary>
        Friend ReadOnly Property UI_DESCRIPTION() As String
            Get
                Return ResourceManager.GetString("UI_DESCRIPTION")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Created: .
        '''</summary>
        Friend ReadOnly Property UI_CREATED() As String
            Get
                Return ResourceManager.GetString("UI_CREATED")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to a line break.
        '''</summary>
        Friend ReadOnly Property UI_NEWLINE() As String
            Get
                Return ResourceManager.GetString("UI_NEWLINE")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Current Task: and a line break.
        '''</summary>
        Friend ReadOnly Property UI_CURRENT_TASK() As String
            Get
                Return ResourceManager.GetString("UI_CURRENT_TASK")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to     Started: .
        '''</summary>
        Friend ReadOnly Property UI_STARTED() As String
            Get
                Return ResourceManager.GetString("UI_STARTED")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to     Description: .
        '''</summary>
        Friend ReadOnly Property UI_TASK_DESCRIPTION() As String
            Get
                Return ResourceManager.GetString("UI_TASK_DESCRIPTION")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to  - There are no available projects.
        '''</summary>
        Friend ReadOnly Property UI_NO_PROJECTS() As String
            Get
                Return ResourceManager.GetString("UI_NO_PROJECTS")
            End Get
        End Property
    End Module
End Namespace
