Namespace PrecisionClock

    ''' <summary>
    ''' The clock chips the program plans for.
    ''' </summary>
    Public Enum ChipTypeOption
        ''' <summary>
        ''' Numbering starts at 1 and each later member is one above the one before, so an unset
        ''' ChipTypeOption (zero) matches no member, and inserting a member renumbers every member
        ''' after it.
        ''' </summary>
        Si5316 = 1
        Si5319
        Si5338
        Si5338A
        Si5340
        Si5340_41
        Si5341
        Si5351
        Si5351A
        Si5351B
        Si5364
        Si5365
        Si5366
        Si5367
        Si5368
        Si5369
        Si5377
        Si5378
        Si5379
        Si5382
        ADCLK946
        ADF41020
        ADF4002
        CDCE906
        CDCE949
        CDCM6208
        LMK04020
        LMK04816
        LMK04828
        LMK04832
        LMK04906
        LMK04926
        LMX2531
    End Enum

End Namespace
