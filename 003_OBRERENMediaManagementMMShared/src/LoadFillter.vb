''' <summary>
''' Short-backed load filter values: none is 0, isp 1, ispextended 2.
''' </summary>
Public Enum LoadFillter As Short
    none
    isp
    ispextended
End Enum
