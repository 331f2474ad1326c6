''' <summary>
''' Byte backing: any added state must stay within 0 to 255.
''' </summary>
Friend Enum MouseState As Byte
    None = 0
    Over = 1
    Down = 2
    Block = 3
End Enum
