''' <summary>
''' Holds one Friend Single constant per name, visible across the assembly and fixed at compile
''' time, with values ranging from 0.15 for MGT up to 60 for EIT_GREATER, RRT and ETT.
''' </summary>
Module RepetitionRates

    Friend Const PAT As Single = 0.4
    Friend Const PMT As Single = 0.4
    Friend Const CAT As Single = 1.8
    Friend Const NIT As Single = 1.8
    Friend Const SDT As Single = 1.8
    Friend Const EIT_PF As Single = 1.8
    Friend Const EIT_SCHEDULE As Single = 8
    Friend Const TOT As Single = 20
    Friend Const MGT As Single = 0.15
    Friend Const VCT As Single = 0.4
    Friend Const EIT0 As Single = 0.5
    Friend Const EIT1 As Single = 3
    Friend Const EIT_GREATER As Single = 60
    Friend Const STT As Single = 1
    Friend Const RRT As Single = 60
    Friend Const ETT As Single = 60
    Friend Const AIT As Single = 1.8

End Module
