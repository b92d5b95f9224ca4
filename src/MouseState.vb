''' <summary>
''' Byte-sized set of four mouse states, where None is the default zero value.
''' </summary>
Friend Enum MouseState As Byte
    None = 0
    Over = 1
    Down = 2
    Block = 3
End Enum
