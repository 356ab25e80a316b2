Friend Class TextControlWrapper

    ''' <summary>
    ''' List styles of BRIROTECTextControl.FormatListStyle. The designer stored the starting value,
    ''' which is 0: the numbering and bullet styles 1-6 are set from the Format menu.
    ''' </summary>
    Friend Enum ListStyleOption
        BulletsAndNumbering = 0
    End Enum

End Class
