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
        Friend ReadOnly Property UI_UO() As String
            Get
                Return ResourceManager.GetString("UI_UO")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Created: .
        '''</summary>
        Friend ReadOnly Property UI_RESPONSIBLE() As String
            Get
                Return ResourceManager.GetString("UI_RESPONSIBLE")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to a line break.
        '''</summary>
        Friend ReadOnly Property FOO_CRLF() As String
            Get
                Return ResourceManager.GetString("FOO_CRLF")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Current Task: and a line break.
        '''</summary>
        Friend ReadOnly Property UI_PROJEKTNUMMER_TCS() As String
            Get
                Return ResourceManager.GetString("UI_PROJEKTNUMMER_TCS")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to     Started: .
        '''</summary>
        Friend ReadOnly Property UI_PROJEKTART() As String
            Get
                Return ResourceManager.GetString("UI_PROJEKTART")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to     Description: .
        '''</summary>
        Friend ReadOnly Property UI_PROJEKTBEZEICHNUNG_TCS() As String
            Get
                Return ResourceManager.GetString("UI_PROJEKTBEZEICHNUNG_TCS")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to  - There are no available projects.
        '''</summary>
        Friend ReadOnly Property UI_NO_PROJECTS_WITHIN_THIS_CALC() As String
            Get
                Return ResourceManager.GetString("UI_NO_PROJECTS_WITHIN_THIS_CALC")
            End Get
        End Property
    End Module
End Namespace
