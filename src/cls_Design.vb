Public Class cls_Design

    ''' <summary>
    ''' iTotalWeight is an Integer, so a fractional weight assigned to it is rounded.
    ''' </summary>
    Public aBar As str_ReinfData
    Public kBar As str_ReinfData
    Public mBar As str_ReinfData
    Public iTotalWeight As Integer 'Unit Weight in #/ft where # could be 1 lb, 2lbs, 3lbs, 4 lbs

End Class
