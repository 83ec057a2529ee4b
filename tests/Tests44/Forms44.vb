''' <summary>The program's own default form instances (My.Forms of 4.4), which its code uses by name.</summary>
Public Module Forms44
    ''' <summary>
    ''' Each property returns the program's own My.Forms default instance, so tests touch the very
    ''' object the program's code reaches by name. Because a closed default instance is disposed and
    ''' recreated on next access, tests may close these forms and use them again; this holds for
    ''' every property below.
    ''' </summary>
    Friend ReadOnly Property frm_main As frm_main
        Get
            Return Global.SO_2017_v4._4.My.MyProject.Forms.frm_main
        End Get
    End Property
    Friend ReadOnly Property frm_discoverAdvanced As frm_discoverAdvanced
        Get
            Return Global.SO_2017_v4._4.My.MyProject.Forms.frm_discoverAdvanced
        End Get
    End Property
    Friend ReadOnly Property frm_trailers As frm_trailers
        Get
            Return Global.SO_2017_v4._4.My.MyProject.Forms.frm_trailers
        End Get
    End Property
    Friend ReadOnly Property form_addSeries As form_addSeries
        Get
            Return Global.SO_2017_v4._4.My.MyProject.Forms.form_addSeries
        End Get
    End Property
    ''' <summary>
    ''' These properties cover the RSS, series-config, options and colour forms, all reached the
    ''' same way.
    ''' </summary>
    Friend ReadOnly Property formSeriesRss As formSeriesRss
        Get
            Return Global.SO_2017_v4._4.My.MyProject.Forms.formSeriesRss
        End Get
    End Property
    Friend ReadOnly Property formRssNewsConfig As formRssNewsConfig
        Get
            Return Global.SO_2017_v4._4.My.MyProject.Forms.formRssNewsConfig
        End Get
    End Property
    Friend ReadOnly Property formRssAdvanced As formRssAdvanced
        Get
            Return Global.SO_2017_v4._4.My.MyProject.Forms.formRssAdvanced
        End Get
    End Property
    Friend ReadOnly Property frm_serieConfig As frm_serieConfig
        Get
            Return Global.SO_2017_v4._4.My.MyProject.Forms.frm_serieConfig
        End Get
    End Property
    Friend ReadOnly Property formOptions As formOptions
        Get
            Return Global.SO_2017_v4._4.My.MyProject.Forms.formOptions
        End Get
    End Property
    Friend ReadOnly Property formColorPicker As formColorPicker
        Get
            Return Global.SO_2017_v4._4.My.MyProject.Forms.formColorPicker
        End Get
    End Property
End Module
