''' <summary>
''' Loads each image once and returns the same instance on every call, so disposing an image affects
''' every caller.
''' </summary>
Friend NotInheritable Class IconCatalog
#Region "Fields"

    Private cluster0 As Image

    Private cluster1 As Image

    Private cluster2 As Image

    Private clusterK As Image

    Private Add As Image

    Private Change As Image

    Private Remove As Image

    Private Allocation As Image

    Private [New] As Image

    Private Open As Image

    Private Save As Image

    Private [Delete] As Image

    Private Export As Image

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Getter numbers do not follow resource numbers: GetIcon01 returns ResourceBitmap08 and
    ''' GetIcon09 returns ResourceBitmap01. Check this mapping before moving an icon.
    ''' </summary>
    Friend Sub New()
        cluster0 = ImageResources.ResourceBitmap08()
        cluster1 = ImageResources.ResourceBitmap12()
        cluster2 = ImageResources.ResourceBitmap13()
        clusterK = ImageResources.ResourceBitmap04()
        Add = ImageResources.ResourceBitmap07()
        Change = ImageResources.ResourceBitmap11()
        Remove = ImageResources.ResourceBitmap02()
        Allocation = ImageResources.ResourceBitmap03()
        [New] = ImageResources.ResourceBitmap01()
        Open = ImageResources.ResourceBitmap05()
        Save = ImageResources.ResourceBitmap09()
        [Delete] = ImageResources.ResourceBitmap10()
        Export = ImageResources.ResourceBitmap06()
    End Sub

#End Region


    ''' <summary>
    ''' GetIcon01 to GetIcon04 return the cluster images, and GetIcon05 onward return the toolbar
    ''' action images.
    ''' </summary>
    Friend Function GetIcon01() As Image
        Return cluster0
    End Function

    Friend Function GetIcon02() As Image
        Return cluster1
    End Function

    Friend Function GetIcon03() As Image
        Return cluster2
    End Function

    Friend Function GetIcon04() As Image
        Return clusterK
    End Function
    Friend Function GetIcon05() As Image
        Return Add
    End Function

    Friend Function GetIcon06() As Image
        Return Change
    End Function

    Friend Function GetIcon07() As Image
        Return Remove
    End Function

    Friend Function GetIcon08() As Image
        Return Allocation
    End Function

    Friend Function GetIcon09() As Image
        Return [New]
    End Function

    Friend Function GetIcon10() As Image
        Return Open
    End Function

    Friend Function GetIcon11() As Image
        Return Save
    End Function

    Friend Function GetIcon12() As Image
        Return [Delete]
    End Function

    Friend Function GetIcon13() As Image
        Return Export
    End Function

End Class
