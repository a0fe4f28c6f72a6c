''' <summary>
''' Loads thirteen images once, in the constructor, and keeps them for the life of the instance, so
''' callers fetch them through numbered getters without calling IconLoader again. Each getter
''' returns the field set in the constructor, so every caller of one instance receives the same
''' Image object. The getter numbers follow their own sequence rather than the order of the fields
''' or of the loads.
''' </summary>
Friend NotInheritable Class IconSet
  Private _buyImage As Image
  Private _shutDownImage As Image
  Private _sleepImage As Image
  Private _closeImage As Image
  Private _closeImageGrey As Image
  Private _applyImage As Image
  Private _cancelImage As Image
  Private _questionImage2 As Image
  Private _errorImage As Image
  Private _warningImage As Image
  Private _informationImage As Image
  Private _icon12Image As Image
  Private _smallsquirrel16x16 As Image

  ''' <summary>
  ''' Every field is filled here and never reassigned, so a getter returns Nothing only if the
  ''' matching IconLoader call returned Nothing.
  ''' </summary>
  Friend Sub New()

    _buyImage = IconLoader.Cart1()
    _shutDownImage = IconLoader.TurOff()
    _sleepImage = IconLoader.Sleep()
    _closeImage = IconLoader.Close()
    _applyImage = IconLoader.Accept()
    _cancelImage = IconLoader.Cancel()
    ' The grey close image is loaded after apply and cancel, but GetIcon07 exposes it, between
    ' GetIcon06 and GetIcon08.
    _closeImageGrey = IconLoader.CloseGreyButton()
    _questionImage2 = IconLoader.Question2()
    _errorImage = IconLoader.Error()
    _warningImage = IconLoader.Warning()
    _informationImage = IconLoader.InformationSign()
    _icon12Image = IconLoader.Icon12()
    _smallsquirrel16x16 = IconLoader.SmallSquirrel16x16()

  End Sub

  ''' <summary>
  ''' Although it is declared first, GetIcon13 returns the small 16x16 image, the last one loaded.
  ''' </summary>
  Friend Function GetIcon13() As Image
    Return _smallsquirrel16x16
  End Function

  Friend Function GetIcon01() As Image
    Return _buyImage
  End Function

  Friend Function GetIcon02() As Image
    Return _shutDownImage
  End Function

  Friend Function GetIcon03() As Image
    Return _sleepImage
  End Function

  Friend Function GetIcon04() As Image
    Return _closeImage
  End Function

  Friend Function GetIcon05() As Image
    Return _applyImage
  End Function

  Friend Function GetIcon06() As Image
    Return _cancelImage
  End Function

  Friend Function GetIcon07() As Image
    Return _closeImageGrey
  End Function

  Friend Function GetIcon08() As Image
    Return _questionImage2
  End Function

  Friend Function GetIcon09() As Image
    Return _errorImage
  End Function

  Friend Function GetIcon10() As Image
    Return _warningImage
  End Function

  Friend Function GetIcon11() As Image
    Return _informationImage
  End Function

  Friend Function GetIcon12() As Image
    Return _icon12Image
  End Function
End Class
