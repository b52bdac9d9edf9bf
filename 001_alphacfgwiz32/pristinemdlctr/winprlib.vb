''' <summary>
''' The library's handle that uc_cfg_mod1 keeps for the life of the control; the wizard calls no
''' member of it.
''' </summary>
Public Class winprlib
End Class
