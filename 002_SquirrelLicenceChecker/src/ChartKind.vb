''' <summary>
''' The chart layouts ChartPresenter applies: hours per project (the picker's pie) and minutes per
''' task description (the main window's chart).
''' </summary>
Friend Enum ChartKind
    Productivity_Hours
    Productivity_KnowHow
End Enum
