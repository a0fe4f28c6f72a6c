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
        Friend ReadOnly Property winMain_filterExcel() As String
            Get
                Return ResourceManager.GetString("winMain_filterExcel")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the save filter for Excel files with the chart.
        '''</summary>
        Friend ReadOnly Property winMain_filterExcelChart() As String
            Get
                Return ResourceManager.GetString("winMain_filterExcelChart")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the save filter for CSV files.
        '''</summary>
        Friend ReadOnly Property winMain_filterCsv() As String
            Get
                Return ResourceManager.GetString("winMain_filterCsv")
            End Get
        End Property
    End Module
End Namespace
