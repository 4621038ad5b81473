''' <summary>
''' Declares the Windows GetSystemDefaultLangID call and a set of Windows language identifier
''' (LANGID) constants, one for each language and region. Each value follows the LANGID layout: the
''' low 10 bits hold the primary language and the upper 6 bits hold the sublanguage. Regional
''' variants of one language therefore share their low bits and differ only above bit 9. The
''' constants are typed UInt16, the same type the declaration returns, so a returned value can be
''' compared with them without conversion.
''' </summary>
Module XLanguageCode
    ' コンピュータの「地域」のシステムの既定の言語識別子を読み取る
    Declare Function GetSystemDefaultLangID _
    Lib "kernel32" () As UInt16

    '============================
    '
    '   言語識別子
    '
    '============================
    Public Const CLNG_AFK_Afrikaans As UInt16 = &H436
    ''' <summary>
    ''' Entries are ordered by language name, not by value. Related values can sit far apart, such
    ''' as Croatian &amp;H41A and the Serbian entries further down.
    ''' </summary>
    Public Const CLNG_SQI_Albanian As UInt16 = &H41C
    ''' <summary>
    ''' All Arabic entries share primary language &amp;H01 and differ only in sublanguage.
    ''' &amp;H1401 is (5 &lt;&lt; 10) Or &amp;H01, &amp;H3C01 is (15 &lt;&lt; 10) Or &amp;H01, and
    ''' &amp;H401 further down is sublanguage 1.
    ''' </summary>
    Public Const CLNG_ARG_Arabic As UInt16 = &H1401
    Public Const CLNG_ARH_Arabic As UInt16 = &H3C01
    Public Const CLNG_ARE_Arabic As UInt16 = &HC01
    Public Const CLNG_ARI_Arabic As UInt16 = &H801
    Public Const CLNG_ARJ_Arabic As UInt16 = &H2C01
    Public Const CLNG_ARK_Arabic As UInt16 = &H3401
    Public Const CLNG_ARB_Arabic As UInt16 = &H3001
    Public Const CLNG_ARL_Arabic As UInt16 = &H1001
    Public Const CLNG_ARM_Arabic As UInt16 = &H1801
    Public Const CLNG_ARO_Arabic As UInt16 = &H2001
    Public Const CLNG_ARQ_Arabic As UInt16 = &H4001
    Public Const CLNG_ARA_Arabic As UInt16 = &H401
    Public Const CLNG_ARS_Arabic As UInt16 = &H2801
    Public Const CLNG_ART_Arabic As UInt16 = &H1C01
    Public Const CLNG_ARU_Arabic As UInt16 = &H3801
    Public Const CLNG_ARY_Arabic As UInt16 = &H2401
    Public Const CLNG_HYE_Armenian As UInt16 = &H42B
    Public Const CLNG_ASM_Assamese As UInt16 = &H44D
    ''' <summary>
    ''' The trailing digit does not follow the sublanguage. Azeri_1 (&amp;H82C) has sublanguage 2
    ''' and Azeri_2 (&amp;H42C) has sublanguage 1, and Uzbek_1 and Uzbek_2 below follow the same
    ''' pattern.
    ''' </summary>
    Public Const CLNG_AZE_Azeri_1 As UInt16 = &H82C
    Public Const CLNG_AZE_Azeri_2 As UInt16 = &H42C
    Public Const CLNG_EUQ_Basque As UInt16 = &H42D
    Public Const CLNG_BEL_Belarusian As UInt16 = &H423
    Public Const CLNG_BEN_Bengali As UInt16 = &H445
    Public Const CLNG_BGR_Bulgarian As UInt16 = &H402
    Public Const CLNG_CAT_Catalan As UInt16 = &H403
    ''' <summary>
    ''' The Chinese entries share primary &amp;H04. CHS (&amp;H804) is sublanguage 2 and CHT
    ''' (&amp;H404) is sublanguage 1.
    ''' </summary>
    Public Const CLNG_ZHH_Chinese As UInt16 = &HC04
    Public Const CLNG_ZHM_Chinese As UInt16 = &H1404
    Public Const CLNG_CHS_Chinese As UInt16 = &H804
    Public Const CLNG_ZHI_Chinese As UInt16 = &H1004
    Public Const CLNG_CHT_Chinese As UInt16 = &H404
    ''' <summary>
    ''' Shares primary &amp;H27 with Lithuanian (&amp;H427) further down, with sublanguage 2 against
    ''' 1.
    ''' </summary>
    Public Const CLNG_LTC_Classic_Lithuanian As UInt16 = &H827
    ''' <summary>
    ''' Croatian &amp;H41A shares primary &amp;H1A with Serbian &amp;HC1A and &amp;H81A. A test on
    ''' the low 10 bits alone would not tell these languages apart.
    ''' </summary>
    Public Const CLNG_HRV_Croatian As UInt16 = &H41A
    Public Const CLNG_CSY_Czech As UInt16 = &H405
    Public Const CLNG_DAN_Danish As UInt16 = &H406
    Public Const CLNG_DIV_Divehi As UInt16 = &H465
    Public Const CLNG_NLB_Dutch As UInt16 = &H813
    Public Const CLNG_NLD_Dutch As UInt16 = &H413
    Public Const CLNG_ENA_English As UInt16 = &HC09
    Public Const CLNG_ENL_English As UInt16 = &H2809
    Public Const CLNG_ENC_English As UInt16 = &H1009
    Public Const CLNG_ENB_English As UInt16 = &H2409
    Public Const CLNG_ENI_English As UInt16 = &H1809
    Public Const CLNG_ENJ_English As UInt16 = &H2009
    Public Const CLNG_ENZ_English As UInt16 = &H1409
    Public Const CLNG_ENP_English As UInt16 = &H3409
    Public Const CLNG_ENS_English As UInt16 = &H1C09
    Public Const CLNG_ENT_English As UInt16 = &H2C09
    Public Const CLNG_ENG_English As UInt16 = &H809
    ''' <summary>
    ''' &amp;H409 is (1 &lt;&lt; 10) Or 9, and ENG &amp;H809 is sublanguage 2 of the same primary 9.
    ''' Every English constant here ends in the low bits &amp;H09.
    ''' </summary>
    Public Const CLNG_USA_English As UInt16 = &H409
    Public Const CLNG_ENW_English As UInt16 = &H3009
    Public Const CLNG_ETI_Estonian As UInt16 = &H425
    Public Const CLNG_FOS_Faeroese As UInt16 = &H438
    Public Const CLNG_FAR_Farsi As UInt16 = &H429
    Public Const CLNG_FIN_Finnish As UInt16 = &H40B
    Public Const CLNG_FRB_French As UInt16 = &H80C
    Public Const CLNG_FRC_French As UInt16 = &HC0C
    Public Const CLNG_FRA_French As UInt16 = &H40C
    Public Const CLNG_FRL_French As UInt16 = &H140C
    Public Const CLNG_FRM_French As UInt16 = &H180C
    Public Const CLNG_FRS_French As UInt16 = &H100C
    Public Const CLNG_MKI_Macedonian_FYROM As UInt16 = &H42F
    Public Const CLNG_GLC_Galician As UInt16 = &H456
    Public Const CLNG_KAT_Georgian As UInt16 = &H437
    Public Const CLNG_DEA_German As UInt16 = &HC07
    Public Const CLNG_DEU_German As UInt16 = &H407
    Public Const CLNG_DEC_German As UInt16 = &H1407
    Public Const CLNG_DEL_German As UInt16 = &H1007
    Public Const CLNG_DES_German As UInt16 = &H807
    Public Const CLNG_ELL_Greek As UInt16 = &H408
    Public Const CLNG_GUJ_Gujarati As UInt16 = &H447
    Public Const CLNG_HEB_Hebrew As UInt16 = &H40D
    Public Const CLNG_HIN_Hindi As UInt16 = &H439
    Public Const CLNG_HUN_Hungarian As UInt16 = &H40E
    Public Const CLNG_ISL_Icelandic As UInt16 = &H40F
    Public Const CLNG_IND_Indonesian As UInt16 = &H421
    Public Const CLNG_ITA_Italian As UInt16 = &H410
    Public Const CLNG_ITS_Italian As UInt16 = &H810
    ''' <summary>
    ''' &amp;H411 is sublanguage 1 of primary &amp;H11. It is the only Japanese value listed, so an
    ''' exact comparison and a primary-language comparison agree here.
    ''' </summary>
    Public Const CLNG_JPN_Japanese As UInt16 = &H411
    Public Const CLNG_KAN_Kannada As UInt16 = &H44B
    Public Const CLNG_KKZ_Kazakh As UInt16 = &H43F
    Public Const CLNG_KNK_Konkani As UInt16 = &H457
    Public Const CLNG_KOR_Korean As UInt16 = &H412
    Public Const CLNG_KYR_Kyrgyz As UInt16 = &H440
    Public Const CLNG_LVI_Latvian As UInt16 = &H426
    Public Const CLNG_LTH_Lithuanian As UInt16 = &H427
    Public Const CLNG_MSB_Malay As UInt16 = &H83E
    Public Const CLNG_MSL_Malay As UInt16 = &H43E
    Public Const CLNG_MAL_Malayalam As UInt16 = &H44C
    Public Const CLNG_MAR_Marathi As UInt16 = &H44E
    Public Const CLNG_MON_Mongolian_Cyrillic As UInt16 = &H450
    Public Const CLNG_NOR_Norwegian As UInt16 = &H414
    Public Const CLNG_NON_Norwegian As UInt16 = &H814
    Public Const CLNG_ORI_Oriya As UInt16 = &H448
    Public Const CLNG_PLK_Polish As UInt16 = &H415
    Public Const CLNG_PTB_Portuguese As UInt16 = &H416
    Public Const CLNG_PTG_Portuguese As UInt16 = &H816
    Public Const CLNG_PAN_Punjabi As UInt16 = &H446
    Public Const CLNG_ROM_Romanian As UInt16 = &H418
    Public Const CLNG_RUS_Russian As UInt16 = &H419
    Public Const CLNG_SAN_Sanskrit As UInt16 = &H44F
    Public Const CLNG_SRB_Serbian As UInt16 = &HC1A
    Public Const CLNG_SRL_Serbian As UInt16 = &H81A
    Public Const CLNG_SKY_Slovak As UInt16 = &H41B
    Public Const CLNG_SLV_Slovenian As UInt16 = &H424
    ''' <summary>
    ''' Spanish is the largest group. It has primary &amp;H0A, with sublanguages running from 1
    ''' (&amp;H40A) up to 20 (&amp;H500A, which is (20 &lt;&lt; 10) Or &amp;H0A).
    ''' </summary>
    Public Const CLNG_ESS_Spanish As UInt16 = &H2C0A
    Public Const CLNG_ESB_Spanish As UInt16 = &H400A
    Public Const CLNG_ESL_Spanish As UInt16 = &H340A
    Public Const CLNG_ESO_Spanish As UInt16 = &H240A
    Public Const CLNG_ESC_Spanish As UInt16 = &H140A
    Public Const CLNG_ESD_Spanish As UInt16 = &H1C0A
    Public Const CLNG_ESF_Spanish As UInt16 = &H300A
    Public Const CLNG_ESE_Spanish As UInt16 = &H440A
    Public Const CLNG_ESG_Spanish As UInt16 = &H100A
    Public Const CLNG_ESH_Spanish As UInt16 = &H480A
    Public Const CLNG_ESM_Spanish As UInt16 = &H80A
    Public Const CLNG_ESI_Spanish As UInt16 = &H4C0A
    Public Const CLNG_ESA_Spanish As UInt16 = &H180A
    Public Const CLNG_ESZ_Spanish As UInt16 = &H3C0A
    Public Const CLNG_ESR_Spanish As UInt16 = &H280A
    Public Const CLNG_ESU_Spanish As UInt16 = &H500A
    Public Const CLNG_ESP_Spanish As UInt16 = &H40A
    Public Const CLNG_ESN_Spanish As UInt16 = &HC0A
    Public Const CLNG_ESY_Spanish As UInt16 = &H380A
    Public Const CLNG_ESV_Spanish As UInt16 = &H200A
    Public Const CLNG_SWK_Swahili As UInt16 = &H441
    Public Const CLNG_SVF_Swedish As UInt16 = &H81D
    Public Const CLNG_SVE_Swedish As UInt16 = &H41D
    Public Const CLNG_SYR_Syriac As UInt16 = &H45A
    Public Const CLNG_TAM_Tamil As UInt16 = &H449
    Public Const CLNG_TTT_Tatar As UInt16 = &H444
    Public Const CLNG_TEL_Telugu As UInt16 = &H44A
    Public Const CLNG_THA_Thai As UInt16 = &H41E
    Public Const CLNG_TRK_Turkish As UInt16 = &H41F
    Public Const CLNG_UKR_Ukrainian As UInt16 = &H422
    Public Const CLNG_URP_Urdu As UInt16 = &H420
    Public Const CLNG_URI_Urdu As UInt16 = &H820
    Public Const CLNG_UZB_Uzbek_1 As UInt16 = &H843
    Public Const CLNG_UZB_Uzbek_2 As UInt16 = &H443
    ''' <summary>
    ''' Masking a value with &amp;H3FF gives its primary language, and shifting it right by 10 gives
    ''' its sublanguage. For &amp;H42A this yields primary &amp;H2A and sublanguage 1.
    ''' </summary>
    Public Const CLNG_VIT_Vietnamese As UInt16 = &H42A


End Module
