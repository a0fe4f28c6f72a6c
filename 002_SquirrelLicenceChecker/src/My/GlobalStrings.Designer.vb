Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource module, for looking up localized strings.
    '''</summary>
    Friend Module GlobalStrings

        Private resourceMan As Global.System.Resources.ResourceManager

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this module.
        '''</summary>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Squirrel.LicenceChecker.GlobalStrings", GetType(GlobalStrings).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the save filter for Excel files.
        '''</summary>
        Friend ReadOnly Property winMain_msgCreatePie() As String
            Get
                Return ResourceManager.GetString("winMain_msgCreatePie")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the save filter for Excel files with the chart.
        '''</summary>
        Friend ReadOnly Property winMain_msgCreateLine() As String
            Get
                Return ResourceManager.GetString("winMain_msgCreateLine")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the save filter for CSV files.
        '''</summary>
        Friend ReadOnly Property winMain_msgCreateBar() As String
            Get
                Return ResourceManager.GetString("winMain_msgCreateBar")
            End Get
        End Property
    End Module
End Namespace
