''' <summary>
''' Loads thirteen bitmaps from ImageResources once, in the constructor, and hands each back through
''' its own getter. The fields are never reassigned, so repeated calls on one catalog return the
''' same Image object. A new catalog calls ImageResources again for every image.
''' </summary>
Friend NotInheritable Class IconCatalog
#Region "Fields"

    ''' <summary>
    ''' The four cluster fields are returned by the first four getters.
    ''' </summary>
    Private cluster0 As Image

    Private cluster1 As Image

    Private cluster2 As Image

    Private clusterK As Image

    ''' <summary>
    ''' Add through Export hold the action images returned by GetAddIcon onward.
    ''' </summary>
    Private Add As Image

    Private Change As Image

    Private Remove As Image

    Private Allocation As Image

    ''' <summary>
    ''' New and Delete are bracketed because they are Visual Basic keywords used as field names.
    ''' </summary>
    Private [New] As Image

    Private Open As Image

    Private Save As Image

    Private [Delete] As Image

    Private Export As Image

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Images do not follow resource numbers: GetCluster0Icon returns ResourceBitmap08 and
    ''' GetNewIcon returns ResourceBitmap01. Check this mapping before moving an icon.
    ''' </summary>
    Friend Sub New()
        cluster0 = ImageResources.ResourceBitmap08()
        cluster1 = ImageResources.ResourceBitmap12()
        cluster2 = ImageResources.ResourceBitmap13()
        ' clusterK takes ResourceBitmap04, which is out of sequence with the other cluster images
        ' (08, 12, 13).
        clusterK = ImageResources.ResourceBitmap04()
        Add = ImageResources.ResourceBitmap07()
        Change = ImageResources.ResourceBitmap11()
        Remove = ImageResources.ResourceBitmap02()
        Allocation = ImageResources.ResourceBitmap03()
        ' Check the resource number on each line against its getter before swapping an image.
        [New] = ImageResources.ResourceBitmap01()
        Open = ImageResources.ResourceBitmap05()
        Save = ImageResources.ResourceBitmap09()
        [Delete] = ImageResources.ResourceBitmap10()
        Export = ImageResources.ResourceBitmap06()
    End Sub

#End Region


    ''' <summary>
    ''' The four cluster images come first, and GetAddIcon onward return the toolbar
    ''' action images.
    ''' </summary>
    Friend Function GetCluster0Icon() As Image
        Return cluster0
    End Function

    Friend Function GetCluster1Icon() As Image
        Return cluster1
    End Function

    Friend Function GetCluster2Icon() As Image
        Return cluster2
    End Function

    Friend Function GetClusterKIcon() As Image
        Return clusterK
    End Function
    Friend Function GetAddIcon() As Image
        Return Add
    End Function

    Friend Function GetChangeIcon() As Image
        Return Change
    End Function

    Friend Function GetRemoveIcon() As Image
        Return Remove
    End Function

    Friend Function GetAllocationIcon() As Image
        Return Allocation
    End Function

    Friend Function GetNewIcon() As Image
        Return [New]
    End Function

    Friend Function GetOpenIcon() As Image
        Return Open
    End Function

    Friend Function GetSaveIcon() As Image
        Return Save
    End Function

    Friend Function GetDeleteIcon() As Image
        Return [Delete]
    End Function

    Friend Function GetExportIcon() As Image
        Return Export
    End Function

End Class
