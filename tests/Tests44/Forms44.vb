''' <summary>The program's own default form instances (My.Forms of 4.4), which its code uses by name.</summary>
Public Module Forms44
    Friend ReadOnly Property frm_main As frm_main
        Get
            Return Global.SO_2017_v4._4.My.MyProject.Forms.frm_main
        End Get
    End Property
End Module
