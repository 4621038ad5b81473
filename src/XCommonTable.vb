''' <summary>
''' Builds fixed lookup tables and uses them to turn a level and a frequency into a scaled setting
''' by piecewise-linear interpolation. funcdBLevelChangeTableSet fills the module-level arrays, and
''' it has to run before funcdBlevelChange, which reads them without checking that they are filled.
''' The frequency picks a table row. The level picks a segment between two breakpoints in that row.
''' The interpolated value, plus two offsets chosen by the shared pGrAtt and pGrRfAmpOffOn, is
''' multiplied by 10, rounded and negated. funcdBlevelChange can also rewrite pGrAtt and pGrAttAuto,
''' so it changes shared state as well as reading it.
''' </summary>
Module XCommonTable
    ' dB補正formのスタートアップ定数定義
    Public Const CBlockingHzMax = 8
    ''' <summary>
    ''' Both constants are inclusive upper bounds, because VB array declarations give the last
    ''' index. CBlockingHzMax 8 means 9 frequency rows, and CBlockingLmMax 5 means 6 segments and 7
    ''' breakpoints per row. Every cell is assigned by hand in funcdBLevelChangeTableSet, so
    ''' changing either bound needs matching assignments there.
    ''' </summary>
    Public Const CBlockingLmMax = 5

    ' dBレベルチェンジ用スタートアップテーブル定義
    Public Dim pBlockingHz(CBlockingHzMax) As ULong
    ''' <summary>
    ''' Output value at each of the 7 breakpoints of a frequency row. These are the y values that
    ''' funcdBlevelChange interpolates between.
    ''' </summary>
    Public Dim pBlockingData1(CBlockingHzMax, CBlockingLmMax + 1) As Double
    ''' <summary>
    ''' Rise of pBlockingData1 from breakpoint k to k+1, stored at column k. It has one column fewer
    ''' than pBlockingData1 because there are 6 segments between 7 breakpoints.
    ''' </summary>
    Public Dim pBlockingData2(CBlockingHzMax, CBlockingLmMax) As Double
    ''' <summary>
    ''' Input level at each breakpoint of a row. Each row rises strictly, and both the segment
    ''' search in funcdBlevelChange and the division by pBlockingData4 depend on that.
    ''' </summary>
    Public Dim pBlockingData3(CBlockingHzMax, CBlockingLmMax + 1) As Double
    ''' <summary>
    ''' Width of each segment in level units, used as the divisor in the interpolation. It stays
    ''' positive only while each pBlockingData3 row is strictly increasing.
    ''' </summary>
    Public Dim pBlockingData4(CBlockingHzMax, CBlockingLmMax) As Double

    ' dBレベルチェンジ用補正定数定義
    Public Dim pChangeAT_AT(3) As Double    ' AT_ATの補正値
    ''' <summary>
    ''' The first index is the frequency row found by funcdBlevelChange, and the second comes from
    ''' pGrRfAmpOffOn, so that value must be 0 or 1.
    ''' </summary>
    Public Dim pChangeAP_AT(CBlockingHzMax, 1) As Double    ' AT_APの補正値

    '******************************
    ' dBレベルチェンジ用スタートアップテーブル定数定義
    '******************************
    Public Sub funcdBLevelChangeTableSet()
        ' The derived tables are computed from values set earlier in this method, so the order of
        ' the blocks below matters. Until this runs, pBlockingHz is all zero, so funcdBlevelChange
        ' returns 1210 for any rf above zero.
        Try
            ' Thresholds must stay in ascending order. funcdBlevelChange takes the first row whose
            ' threshold is at least rf, so each row covers rf from just above the previous
            ' threshold up to its own. For example, rf 1,000,000 is above 500,000 but not above
            ' 2,500,000, so it lands in row 1.
            pBlockingHz(0) = 500000
            pBlockingHz(1) = 2500000
            pBlockingHz(2) = 30000000
            pBlockingHz(3) = 1100000000
            pBlockingHz(4) = 1250000000
            pBlockingHz(5) = 2400000000
            pBlockingHz(6) = 3300000000
            pBlockingHz(7) = 3400000000
            pBlockingHz(8) = 4000000000

            ' Rows 0 to 3 hold the same values. Rows 4 to 8 differ only in the last three columns,
            ' with -25, -20 and -15 in place of -20, -15 and -10.
            pBlockingData1(0, 0) = -120
            pBlockingData1(0, 1) = -115
            pBlockingData1(0, 2) = -110
            pBlockingData1(0, 3) = -100
            pBlockingData1(0, 4) = -20
            pBlockingData1(0, 5) = -15
            pBlockingData1(0, 6) = -10
            pBlockingData1(1, 0) = -120
            pBlockingData1(1, 1) = -115
            pBlockingData1(1, 2) = -110
            pBlockingData1(1, 3) = -100
            pBlockingData1(1, 4) = -20
            pBlockingData1(1, 5) = -15
            pBlockingData1(1, 6) = -10
            pBlockingData1(2, 0) = -120
            pBlockingData1(2, 1) = -115
            pBlockingData1(2, 2) = -110
            pBlockingData1(2, 3) = -100
            pBlockingData1(2, 4) = -20
            pBlockingData1(2, 5) = -15
            pBlockingData1(2, 6) = -10
            pBlockingData1(3, 0) = -120
            pBlockingData1(3, 1) = -115
            pBlockingData1(3, 2) = -110
            pBlockingData1(3, 3) = -100
            pBlockingData1(3, 4) = -20
            pBlockingData1(3, 5) = -15
            pBlockingData1(3, 6) = -10
            pBlockingData1(4, 0) = -120
            pBlockingData1(4, 1) = -115
            pBlockingData1(4, 2) = -110
            pBlockingData1(4, 3) = -100
            pBlockingData1(4, 4) = -25
            pBlockingData1(4, 5) = -20
            pBlockingData1(4, 6) = -15
            pBlockingData1(5, 0) = -120
            pBlockingData1(5, 1) = -115
            pBlockingData1(5, 2) = -110
            pBlockingData1(5, 3) = -100
            pBlockingData1(5, 4) = -25
            pBlockingData1(5, 5) = -20
            pBlockingData1(5, 6) = -15
            pBlockingData1(6, 0) = -120
            pBlockingData1(6, 1) = -115
            pBlockingData1(6, 2) = -110
            pBlockingData1(6, 3) = -100
            pBlockingData1(6, 4) = -25
            pBlockingData1(6, 5) = -20
            pBlockingData1(6, 6) = -15
            pBlockingData1(7, 0) = -120
            pBlockingData1(7, 1) = -115
            pBlockingData1(7, 2) = -110
            pBlockingData1(7, 3) = -100
            pBlockingData1(7, 4) = -25
            pBlockingData1(7, 5) = -20
            pBlockingData1(7, 6) = -15
            pBlockingData1(8, 0) = -120
            pBlockingData1(8, 1) = -115
            pBlockingData1(8, 2) = -110
            pBlockingData1(8, 3) = -100
            pBlockingData1(8, 4) = -25
            pBlockingData1(8, 5) = -20
            pBlockingData1(8, 6) = -15

            ' Must come after all pBlockingData1 assignments, since each cell is the difference of
            ' two of them. Row 0 gives 5, 5, 10, 80, 5, 5, and rows 4 to 8 give 5, 5, 10, 75, 5,
            ' 5.
            pBlockingData2(0, 0) = pBlockingData1(0, 1) - pBlockingData1(0, 0)
            pBlockingData2(0, 1) = pBlockingData1(0, 2) - pBlockingData1(0, 1)
            pBlockingData2(0, 2) = pBlockingData1(0, 3) - pBlockingData1(0, 2)
            pBlockingData2(0, 3) = pBlockingData1(0, 4) - pBlockingData1(0, 3)
            pBlockingData2(0, 4) = pBlockingData1(0, 5) - pBlockingData1(0, 4)
            pBlockingData2(0, 5) = pBlockingData1(0, 6) - pBlockingData1(0, 5)
            pBlockingData2(1, 0) = pBlockingData1(1, 1) - pBlockingData1(1, 0)
            pBlockingData2(1, 1) = pBlockingData1(1, 2) - pBlockingData1(1, 1)
            pBlockingData2(1, 2) = pBlockingData1(1, 3) - pBlockingData1(1, 2)
            pBlockingData2(1, 3) = pBlockingData1(1, 4) - pBlockingData1(1, 3)
            pBlockingData2(1, 4) = pBlockingData1(1, 5) - pBlockingData1(1, 4)
            pBlockingData2(1, 5) = pBlockingData1(1, 6) - pBlockingData1(1, 5)
            pBlockingData2(2, 0) = pBlockingData1(2, 1) - pBlockingData1(2, 0)
            pBlockingData2(2, 1) = pBlockingData1(2, 2) - pBlockingData1(2, 1)
            pBlockingData2(2, 2) = pBlockingData1(2, 3) - pBlockingData1(2, 2)
            pBlockingData2(2, 3) = pBlockingData1(2, 4) - pBlockingData1(2, 3)
            pBlockingData2(2, 4) = pBlockingData1(2, 5) - pBlockingData1(2, 4)
            pBlockingData2(2, 5) = pBlockingData1(2, 6) - pBlockingData1(2, 5)
            pBlockingData2(3, 0) = pBlockingData1(3, 1) - pBlockingData1(3, 0)
            pBlockingData2(3, 1) = pBlockingData1(3, 2) - pBlockingData1(3, 1)
            pBlockingData2(3, 2) = pBlockingData1(3, 3) - pBlockingData1(3, 2)
            pBlockingData2(3, 3) = pBlockingData1(3, 4) - pBlockingData1(3, 3)
            pBlockingData2(3, 4) = pBlockingData1(3, 5) - pBlockingData1(3, 4)
            pBlockingData2(3, 5) = pBlockingData1(3, 6) - pBlockingData1(3, 5)
            pBlockingData2(4, 0) = pBlockingData1(4, 1) - pBlockingData1(4, 0)
            pBlockingData2(4, 1) = pBlockingData1(4, 2) - pBlockingData1(4, 1)
            pBlockingData2(4, 2) = pBlockingData1(4, 3) - pBlockingData1(4, 2)
            pBlockingData2(4, 3) = pBlockingData1(4, 4) - pBlockingData1(4, 3)
            pBlockingData2(4, 4) = pBlockingData1(4, 5) - pBlockingData1(4, 4)
            pBlockingData2(4, 5) = pBlockingData1(4, 6) - pBlockingData1(4, 5)
            pBlockingData2(5, 0) = pBlockingData1(5, 1) - pBlockingData1(5, 0)
            pBlockingData2(5, 1) = pBlockingData1(5, 2) - pBlockingData1(5, 1)
            pBlockingData2(5, 2) = pBlockingData1(5, 3) - pBlockingData1(5, 2)
            pBlockingData2(5, 3) = pBlockingData1(5, 4) - pBlockingData1(5, 3)
            pBlockingData2(5, 4) = pBlockingData1(5, 5) - pBlockingData1(5, 4)
            pBlockingData2(5, 5) = pBlockingData1(5, 6) - pBlockingData1(5, 5)
            pBlockingData2(6, 0) = pBlockingData1(6, 1) - pBlockingData1(6, 0)
            pBlockingData2(6, 1) = pBlockingData1(6, 2) - pBlockingData1(6, 1)
            pBlockingData2(6, 2) = pBlockingData1(6, 3) - pBlockingData1(6, 2)
            pBlockingData2(6, 3) = pBlockingData1(6, 4) - pBlockingData1(6, 3)
            pBlockingData2(6, 4) = pBlockingData1(6, 5) - pBlockingData1(6, 4)
            pBlockingData2(6, 5) = pBlockingData1(6, 6) - pBlockingData1(6, 5)
            pBlockingData2(7, 0) = pBlockingData1(7, 1) - pBlockingData1(7, 0)
            pBlockingData2(7, 1) = pBlockingData1(7, 2) - pBlockingData1(7, 1)
            pBlockingData2(7, 2) = pBlockingData1(7, 3) - pBlockingData1(7, 2)
            pBlockingData2(7, 3) = pBlockingData1(7, 4) - pBlockingData1(7, 3)
            pBlockingData2(7, 4) = pBlockingData1(7, 5) - pBlockingData1(7, 4)
            pBlockingData2(7, 5) = pBlockingData1(7, 6) - pBlockingData1(7, 5)
            pBlockingData2(8, 0) = pBlockingData1(8, 1) - pBlockingData1(8, 0)
            pBlockingData2(8, 1) = pBlockingData1(8, 2) - pBlockingData1(8, 1)
            pBlockingData2(8, 2) = pBlockingData1(8, 3) - pBlockingData1(8, 2)
            pBlockingData2(8, 3) = pBlockingData1(8, 4) - pBlockingData1(8, 3)
            pBlockingData2(8, 4) = pBlockingData1(8, 5) - pBlockingData1(8, 4)
            pBlockingData2(8, 5) = pBlockingData1(8, 6) - pBlockingData1(8, 5)

            ' Unlike pBlockingData1, these breakpoints differ from row to row. Every row is
            ' strictly increasing, which keeps each pBlockingData4 entry above zero.
            pBlockingData3(0, 0) = 256
            pBlockingData3(0, 1) = 283
            pBlockingData3(0, 2) = 325
            pBlockingData3(0, 3) = 390
            pBlockingData3(0, 4) = 946
            pBlockingData3(0, 5) = 973
            pBlockingData3(0, 6) = 989
            pBlockingData3(1, 0) = 240
            pBlockingData3(1, 1) = 273
            pBlockingData3(1, 2) = 318
            pBlockingData3(1, 3) = 386
            pBlockingData3(1, 4) = 939
            pBlockingData3(1, 5) = 968
            pBlockingData3(1, 6) = 991
            pBlockingData3(2, 0) = 280
            pBlockingData3(2, 1) = 294
            pBlockingData3(2, 2) = 325
            pBlockingData3(2, 3) = 388
            pBlockingData3(2, 4) = 943
            pBlockingData3(2, 5) = 972
            pBlockingData3(2, 6) = 996
            pBlockingData3(3, 0) = 309
            pBlockingData3(3, 1) = 324
            pBlockingData3(3, 2) = 351
            pBlockingData3(3, 3) = 407
            pBlockingData3(3, 4) = 963
            pBlockingData3(3, 5) = 990
            pBlockingData3(3, 6) = 1002
            pBlockingData3(4, 0) = 311
            pBlockingData3(4, 1) = 330
            pBlockingData3(4, 2) = 360
            pBlockingData3(4, 3) = 415
            pBlockingData3(4, 4) = 941
            pBlockingData3(4, 5) = 969
            pBlockingData3(4, 6) = 993
            pBlockingData3(5, 0) = 305
            pBlockingData3(5, 1) = 322
            pBlockingData3(5, 2) = 352
            pBlockingData3(5, 3) = 407
            pBlockingData3(5, 4) = 931
            pBlockingData3(5, 5) = 961
            pBlockingData3(5, 6) = 987
            pBlockingData3(6, 0) = 338
            pBlockingData3(6, 1) = 348
            pBlockingData3(6, 2) = 364
            pBlockingData3(6, 3) = 417
            pBlockingData3(6, 4) = 942
            pBlockingData3(6, 5) = 969
            pBlockingData3(6, 6) = 988
            pBlockingData3(7, 0) = 329
            pBlockingData3(7, 1) = 339
            pBlockingData3(7, 2) = 359
            pBlockingData3(7, 3) = 413
            pBlockingData3(7, 4) = 938
            pBlockingData3(7, 5) = 965
            pBlockingData3(7, 6) = 984
            pBlockingData3(8, 0) = 314
            pBlockingData3(8, 1) = 321
            pBlockingData3(8, 2) = 339
            pBlockingData3(8, 3) = 391
            pBlockingData3(8, 4) = 912
            pBlockingData3(8, 5) = 945
            pBlockingData3(8, 6) = 970

            ' Same pattern as pBlockingData2, applied to the breakpoints. Row 0 gives 27, 42, 65,
            ' 556, 27 and 16.
            pBlockingData4(0, 0) = pBlockingData3(0, 1) - pBlockingData3(0, 0)
            pBlockingData4(0, 1) = pBlockingData3(0, 2) - pBlockingData3(0, 1)
            pBlockingData4(0, 2) = pBlockingData3(0, 3) - pBlockingData3(0, 2)
            pBlockingData4(0, 3) = pBlockingData3(0, 4) - pBlockingData3(0, 3)
            pBlockingData4(0, 4) = pBlockingData3(0, 5) - pBlockingData3(0, 4)
            pBlockingData4(0, 5) = pBlockingData3(0, 6) - pBlockingData3(0, 5)
            pBlockingData4(1, 0) = pBlockingData3(1, 1) - pBlockingData3(1, 0)
            pBlockingData4(1, 1) = pBlockingData3(1, 2) - pBlockingData3(1, 1)
            pBlockingData4(1, 2) = pBlockingData3(1, 3) - pBlockingData3(1, 2)
            pBlockingData4(1, 3) = pBlockingData3(1, 4) - pBlockingData3(1, 3)
            pBlockingData4(1, 4) = pBlockingData3(1, 5) - pBlockingData3(1, 4)
            pBlockingData4(1, 5) = pBlockingData3(1, 6) - pBlockingData3(1, 5)
            pBlockingData4(2, 0) = pBlockingData3(2, 1) - pBlockingData3(2, 0)
            pBlockingData4(2, 1) = pBlockingData3(2, 2) - pBlockingData3(2, 1)
            pBlockingData4(2, 2) = pBlockingData3(2, 3) - pBlockingData3(2, 2)
            pBlockingData4(2, 3) = pBlockingData3(2, 4) - pBlockingData3(2, 3)
            pBlockingData4(2, 4) = pBlockingData3(2, 5) - pBlockingData3(2, 4)
            pBlockingData4(2, 5) = pBlockingData3(2, 6) - pBlockingData3(2, 5)
            pBlockingData4(3, 0) = pBlockingData3(3, 1) - pBlockingData3(3, 0)
            pBlockingData4(3, 1) = pBlockingData3(3, 2) - pBlockingData3(3, 1)
            pBlockingData4(3, 2) = pBlockingData3(3, 3) - pBlockingData3(3, 2)
            pBlockingData4(3, 3) = pBlockingData3(3, 4) - pBlockingData3(3, 3)
            pBlockingData4(3, 4) = pBlockingData3(3, 5) - pBlockingData3(3, 4)
            pBlockingData4(3, 5) = pBlockingData3(3, 6) - pBlockingData3(3, 5)
            pBlockingData4(4, 0) = pBlockingData3(4, 1) - pBlockingData3(4, 0)
            pBlockingData4(4, 1) = pBlockingData3(4, 2) - pBlockingData3(4, 1)
            pBlockingData4(4, 2) = pBlockingData3(4, 3) - pBlockingData3(4, 2)
            pBlockingData4(4, 3) = pBlockingData3(4, 4) - pBlockingData3(4, 3)
            pBlockingData4(4, 4) = pBlockingData3(4, 5) - pBlockingData3(4, 4)
            pBlockingData4(4, 5) = pBlockingData3(4, 6) - pBlockingData3(4, 5)
            pBlockingData4(5, 0) = pBlockingData3(5, 1) - pBlockingData3(5, 0)
            pBlockingData4(5, 1) = pBlockingData3(5, 2) - pBlockingData3(5, 1)
            pBlockingData4(5, 2) = pBlockingData3(5, 3) - pBlockingData3(5, 2)
            pBlockingData4(5, 3) = pBlockingData3(5, 4) - pBlockingData3(5, 3)
            pBlockingData4(5, 4) = pBlockingData3(5, 5) - pBlockingData3(5, 4)
            pBlockingData4(5, 5) = pBlockingData3(5, 6) - pBlockingData3(5, 5)
            pBlockingData4(6, 0) = pBlockingData3(6, 1) - pBlockingData3(6, 0)
            pBlockingData4(6, 1) = pBlockingData3(6, 2) - pBlockingData3(6, 1)
            pBlockingData4(6, 2) = pBlockingData3(6, 3) - pBlockingData3(6, 2)
            pBlockingData4(6, 3) = pBlockingData3(6, 4) - pBlockingData3(6, 3)
            pBlockingData4(6, 4) = pBlockingData3(6, 5) - pBlockingData3(6, 4)
            pBlockingData4(6, 5) = pBlockingData3(6, 6) - pBlockingData3(6, 5)
            pBlockingData4(7, 0) = pBlockingData3(7, 1) - pBlockingData3(7, 0)
            pBlockingData4(7, 1) = pBlockingData3(7, 2) - pBlockingData3(7, 1)
            pBlockingData4(7, 2) = pBlockingData3(7, 3) - pBlockingData3(7, 2)
            pBlockingData4(7, 3) = pBlockingData3(7, 4) - pBlockingData3(7, 3)
            pBlockingData4(7, 4) = pBlockingData3(7, 5) - pBlockingData3(7, 4)
            pBlockingData4(7, 5) = pBlockingData3(7, 6) - pBlockingData3(7, 5)
            pBlockingData4(8, 0) = pBlockingData3(8, 1) - pBlockingData3(8, 0)
            pBlockingData4(8, 1) = pBlockingData3(8, 2) - pBlockingData3(8, 1)
            pBlockingData4(8, 2) = pBlockingData3(8, 3) - pBlockingData3(8, 2)
            pBlockingData4(8, 3) = pBlockingData3(8, 4) - pBlockingData3(8, 3)
            pBlockingData4(8, 4) = pBlockingData3(8, 5) - pBlockingData3(8, 4)
            pBlockingData4(8, 5) = pBlockingData3(8, 6) - pBlockingData3(8, 5)

            ' Indexed by pGrAtt, which may be 0 to 3 here. Each step adds 10 before the sum is
            ' scaled by 10 and negated, so each step lowers the returned value by 100.
            pChangeAT_AT(0) = 0
            pChangeAT_AT(1) = 10
            pChangeAT_AT(2) = 20
            pChangeAT_AT(3) = 30

            ' Only column 0 of rows 0 to 2 is non-zero. This offset therefore applies only when
            ' pGrRfAmpOffOn is 0 and rf is at most 30,000,000.
            pChangeAP_AT(0, 0) = 22
            pChangeAP_AT(0, 1) = 0
            pChangeAP_AT(1, 0) = 26
            pChangeAP_AT(1, 1) = 0
            pChangeAP_AT(2, 0) = 22
            pChangeAP_AT(2, 1) = 0
            pChangeAP_AT(3, 0) = 0
            pChangeAP_AT(3, 1) = 0
            pChangeAP_AT(4, 0) = 0
            pChangeAP_AT(4, 1) = 0
            pChangeAP_AT(5, 0) = 0
            pChangeAP_AT(5, 1) = 0
            pChangeAP_AT(6, 0) = 0
            pChangeAP_AT(6, 1) = 0
            pChangeAP_AT(7, 0) = 0
            pChangeAP_AT(7, 1) = 0
            pChangeAP_AT(8, 0) = 0
            pChangeAP_AT(8, 1) = 0

        Catch ex As Exception

        End Try
    End Sub

    '******************************
    ' dBレベルチェンジ表による設定値の算出
    '******************************
    Public Function funcdBlevelChange(ByVal level As Integer, ByVal rf As ULong) As Integer
        ' Looks up rf, then interpolates level linearly inside one segment of that row. It returns
        ' the negated, ten-times-scaled result, or 1210 when no row matches or anything throws.
        Try
            Dim Inc As Integer
            Dim Temp As Double
            Dim linLevel As Integer

            ' Rows are scanned in ascending threshold order, and the first match returns at once,
            ' so later rows are never examined.
            For Inc = 0 To CBlockingHzMax
                If rf <= pBlockingHz(Inc) Then
                    ' This default covers a level above pBlockingData3(Inc, 5), which the inner
                    ' loop never matches. The last segment (breakpoints 5 to 6) is then used, and
                    ' it also extrapolates past breakpoint 6.
                    linLevel = CBlockingLmMax
                    For IncLevel As Integer = 0 To CBlockingLmMax
                        ' The loop stops at the first breakpoint that is at least level. The
                        ' segment that ends at that breakpoint is the one just before it, hence
                        ' the step back below.
                        If level <= pBlockingData3(Inc, IncLevel) Then
                            linLevel = IncLevel
                            ' A match at breakpoint 0 keeps linLevel at 0. A level at or below the
                            ' first breakpoint is therefore extrapolated along the first segment,
                            ' and Temp becomes zero or negative.
                            If linLevel >= 1 Then
                                linLevel = linLevel - 1
                            End If
                            Exit For
                        End If
                    Next

                    ' 2009.09.16F4 AT_AUTO時にエラーが発生する件の対策
                    If pGrAtt = 4 Then
                        ' pChangeAT_AT only has indices 0 to 3, so the value 4 is turned into
                        ' index 0 before it is used below. The flag is recorded in pGrAttAuto.
                        ' Both writes go to shared state and persist after this call.
                        pGrAttAuto = 1
                        pGrAtt = 0
                    End If

                    ' With rf 1,000,000 (row 1) and level 300, the search stops at breakpoint 2
                    ' (318), so linLevel is 1. Temp = 5 * (300 - 273) / 45 = 3, and the
                    ' interpolated value is -115 + 3 = -112. A level exactly on breakpoint k
                    ' yields pBlockingData1(Inc, k).
                    Temp = (pBlockingData2(Inc, linLevel) * (level - pBlockingData3(Inc, linLevel)) / pBlockingData4(Inc, linLevel))
                    ' Continuing the example with pGrAtt 0 and pGrRfAmpOffOn 1, both offsets are
                    ' 0, and CInt(-112 * 10) gives -1120. CInt rounds halves to the nearest even
                    ' integer. A result outside the Integer range throws and ends in the 1210
                    ' return.
                    Dim outData As Integer = CInt(((pBlockingData1(Inc, linLevel) + Temp + pChangeAT_AT(CInt(pGrAtt)) + pChangeAP_AT(Inc, pGrRfAmpOffOn)) * 10))
                    ' Negation makes the example return 1120.
                    Return 0 - outData
                End If
            Next

            ' Reached only when rf exceeds the last threshold, 4,000,000,000.
            Return 1210
        Catch ex As Exception
            ' Any exception gives the same 1210 as an out-of-range rf, so callers cannot tell the
            ' two apart. A pGrAtt outside 0 to 4 or a pGrRfAmpOffOn outside 0 to 1 raises an index
            ' exception that ends up here.
            Return 1210
        End Try
    End Function

End Module
