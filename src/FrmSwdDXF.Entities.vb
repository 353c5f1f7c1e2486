' Writes a DXF drawing into the Entity1 text buffer from the Swdata and Swkiji rows and the
' settings fields, and copies those settings into the form controls. DXFCreate lays out a pole
' with an angled line at its top, a hatched column split into runs of equal code, a frame and
' stepped plot for the Sw values on linear and log bands, and, unless flgNchi is 0, an N-value
' frame with dots and labels. It draws only by calling dxLine, dxCircle, dxPolyline and dxText
' after setting shared fields such as dxLay, dxLTy, dxLCol, dxX/dxY, dxR and dxPLn; the shown
' writers read those fields, so they must be set before each call. Each writer appends group
' code/value pairs at DXi, takes the next HandleNum, and enlarges Entity1 when it fills.
Partial Public Class FrmSwdDXF

    ''' <summary>
    ''' Flag fields equal to 1 tick their checkboxes; any other value clears them.
    ''' </summary>
    Private Sub DxfDataToForm()
        CmbScale.Text = "1/" & DxfScl.ToString("0")
        TxbHoseichi.Text = dxfHoseichi.ToString("0.000")
        TxbKijunX.Text = GLx1.ToString("0.0")
        TxbKijunY.Text = GLy1.ToString("0.0")
        TxbClmWid.Text = ClmWidth.ToString("0.0")
        TxbFlgDeg.Text = FlagAng.ToString("0.0")
        TxbSwOfSet.Text = SwOffset.ToString("0.0")
        If SwRev = 1 Then
            ChkSWrev.Checked = True
        Else
            ChkSWrev.Checked = False
        End If
        TxbWwsw.Text = Wwsw.ToString("0.0")
        TxbWnsw1.Text = Wnsw1.ToString("0.0")
        TxbWnsw2.Text = Wnsw2.ToString("0.0")
        TxbNOfSet.Text = NOffset.ToString("0.0")
        If NRev = 1 Then
            ChkNrev.Checked = True
        Else
            ChkNrev.Checked = False
        End If
        TxbNmax.Text = Nmax.ToString("0")
        TxbNdiv.Text = Ndiv.ToString("0")
        TxbNwidth.Text = Nwid.ToString("0.0")
        If NvalEnt = 1 Then
            ChkNvalue.Checked = True
        Else
            ChkNvalue.Checked = False
        End If
        ' Ten style rows. The line type and colour boxes show names looked up by index, so
        ' dxfLType and dxfLineCol hold indexes into LTypeName and dxfColor rather than text.
        For i As Integer = 0 To 9
            LayerBox(i).Text = dxfLayer(i)
            LtypBox(i).Text = LTypeName(dxfLType(i))
            LcolBox(i).Text = dxfColor(dxfLineCol(i))
            LwidBox(i).Text = dxfWidth(i).ToString("0.00")
        Next
        TxbNPt.Text = NdotW.ToString("0.00")
        CmbGradLine.Text = LTypeName(GradLtype)
        TxbDotPich.Text = dxDotPich.ToString("0.000")
        ' Sizes 0 to 5 fill the six size boxes. Entry 6 is a width factor shown on its own and
        ' used later to place the N-value text.
        For i As Integer = 0 To 5
            MojiSzBox(i).Text = dxMojiSz(i).ToString("0.00")
        Next
        TxbTxtWid.Text = dxMojiSz(6).ToString("0.00")
    End Sub
    ''' <summary>
    ''' Horizontal distances are multiplied by Hscl, while depths are Swdata(2,…) or DPT times 1000,
    ''' so the two axes scale differently.
    ''' </summary>
    Private Sub DXFCreate()
        ' ReDim without Preserve discards earlier entities. DXi starts at -1, so the first pair
        ' lands at index 0. HandleNum is not reset here, so handles continue from its current
        ' value.
        MaxEntt = 15000 : ReDim Entity1(MaxEntt)
        Dim ii As Integer, jj As Single, kk As Single
        Dim mi As Short, mx0 As Single
        Dim mtn As Integer
        Dim mSwrev As Short, mNrev As Short
        Dim Sindan(100) As Short
        Dim Ju_Hy(100) As Single
        DXi = -1
        dxLay = dxfLayer(0) : dxLTy = dxfLType(0) : dxLCol = dxfLineCol(0) : dxWd = dxfWidth(0) * Hscl
        ' The pole outline starts 30*Hscl above the ground point (GLx0, GLy0) and runs down to
        ' depth DPT*1000. It then crosses ClmWidth to the left, goes back up to ground level, and
        ' returns right to the pole line.
        dxPLn = 5
        dxX(0) = GLx0 : dxY(0) = GLy0 + 30 * Hscl
        dxX(1) = GLx0 : dxY(1) = GLy0 - DPT * 1000 * 1
        dxX(2) = GLx0 - ClmWidth * Hscl : dxY(2) = GLy0 - DPT * 1000 * 1
        dxX(3) = GLx0 - ClmWidth * Hscl : dxY(3) = GLy0
        dxX(4) = GLx0 : dxY(4) = GLy0
        dxPolyline()
        dxX(0) = GLx0 : dxY(0) = GLy0 + 30 * Hscl
        dxX(1) = GLx0 + (25 * Math.Cos(FlagAng * Math.PI / 180)) * Hscl
        dxY(1) = GLy0 + (30 + 25 * Math.Sin(FlagAng * Math.PI / 180)) * Hscl
        dxLine()
        '柱体
        Sindan(0) = Swkiji(0, 0) : Ju_Hy(0) = 0
        mi = 0
        For ii = 1 To N1 - 1
            If Sindan(mi) <> Swkiji(0, ii) Then
                Ju_Hy(mi) = Swdata(2, ii - 1) : mi += 1
                Sindan(mi) = Swkiji(0, ii)
            End If
        Next
        Ju_Hy(mi) = Swdata(2, N1 - 1)
        Y0 = 0
        X0 = ClmWidth * Hscl
        X1 = 0
        ' A dividing line is drawn across the column at the bottom of every run except the last,
        ' whose bottom is the column end. Y0 carries the previous run's bottom.
        For ii = 0 To mi
            Y1 = Ju_Hy(ii) * 1000
            If ii < mi Then
                dxLay = dxfLayer(0) : dxLTy = dxfLType(0) : dxLCol = dxfLineCol(0) : dxWd = dxfWidth(0) * 100
                dxX(0) = GLx0 - X0 : dxY(0) = GLy0 - Y1
                dxX(1) = GLx0 : dxY(1) = GLy0 - Y1
                dxLine()
            End If
            ' The run code also indexes the style tables, so hatching for code n uses style row n.
            dxLay = dxfLayer(Sindan(ii)) : dxLTy = dxfLType(Sindan(ii)) : dxLCol = dxfLineCol(Sindan(ii)) : dxWd = dxfWidth(Sindan(ii)) * 100
            ' Pattern rows sit one DxfScl apart, starting half a step below the run top and
            ' stopping 0.2 step above its bottom. Example: DxfScl=100 over 0 to 500 gives rows at
            ' 50, 150, 250, 350 and 450. Codes other than 1 to 3 leave the run unfilled.
            For jj = Y0 + 0.5 * DxfScl To Y1 - DxfScl * 0.2 Step DxfScl
                Select Case Sindan(ii)
                    Case 1
                        dxX(0) = GLx0 - X0 + 0.1 * Hscl : dxY(0) = GLy0 - (jj)
                        dxX(1) = GLx0 - 0.1 * Hscl : dxY(1) = GLy0 - (jj)
                        dxLine()
                    Case 2
                        ' Small circles are placed every 0.6 across the column, starting 0.3 in
                        ' from the pole side. Code 3 uses larger circles every 1.2, starting at
                        ' 0.5.
                        For kk = 0.3 To ClmWidth - 0.3 Step 0.6  '小円
                            dxR = 0.06 * Hscl
                            dxX(0) = GLx0 - kk * Hscl : dxY(0) = GLy0 - jj
                            dxCircle()
                        Next
                    Case 3
                        For kk = 0.5 To ClmWidth - 0.3 Step 1.2  '大円
                            dxR = 0.25 * Hscl
                            dxX(0) = GLx0 - kk * Hscl : dxY(0) = GLy0 - jj
                            dxCircle()
                        Next
                End Select
            Next
            Y0 = Y1
        Next
        ' When SwRev is 1, mSwrev = -1 mirrors the whole Sw graph to the left of GLx0.
        If SwRev = 1 Then
            mSwrev = -1
        Else
            mSwrev = 1
        End If
        ' The Sw frame spans SwOffset to SwOffset+Wwsw+Wnsw1+Wnsw2. Grid lines mark the middle and
        ' end of the Wwsw band, the middle and end of the Wnsw1 band, and the 200 and 500 marks of
        ' the log band.
        dxLay = dxfLayer(4) : dxLTy = dxfLType(4) : dxLCol = dxfLineCol(4) : dxWd = dxfWidth(4) * 100
        dxPLn = 5
        dxX(0) = GLx0 + SwOffset * Hscl * mSwrev : dxY(0) = GLy0
        dxX(1) = GLx0 + SwOffset * Hscl * mSwrev : dxY(1) = GLy0 - DPT * 1000 * 1
        dxX(2) = GLx0 + (SwOffset + Wwsw + Wnsw1 + Wnsw2) * Hscl * mSwrev : dxY(2) = GLy0 - DPT * 1000 * 1
        dxX(3) = GLx0 + (SwOffset + Wwsw + Wnsw1 + Wnsw2) * Hscl * mSwrev : dxY(3) = GLy0
        dxX(4) = GLx0 + SwOffset * Hscl * mSwrev : dxY(4) = GLy0
        dxPolyline()
        dxLTy = GradLtype
        dxX(0) = GLx0 + (SwOffset + Wwsw / 2) * Hscl * mSwrev : dxY(0) = GLy0
        dxX(1) = GLx0 + (SwOffset + Wwsw / 2) * Hscl * mSwrev : dxY(1) = GLy0 - DPT * 1000 * 1
        dxLine()
        dxLTy = dxfLType(4)
        dxX(0) = GLx0 + (SwOffset + Wwsw) * Hscl * mSwrev : dxY(0) = GLy0
        dxX(1) = GLx0 + (SwOffset + Wwsw) * Hscl * mSwrev : dxY(1) = GLy0 - DPT * 1000 * 1
        dxLine()
        dxLTy = GradLtype
        dxX(0) = GLx0 + (SwOffset + Wwsw + Wnsw1 / 2) * Hscl * mSwrev : dxY(0) = GLy0
        dxX(1) = GLx0 + (SwOffset + Wwsw + Wnsw1 / 2) * Hscl * mSwrev : dxY(1) = GLy0 - DPT * 1000 * 1
        dxLine()
        dxLTy = GradLtype
        dxX(0) = GLx0 + (SwOffset + Wwsw + Wnsw1) * Hscl * mSwrev : dxY(0) = GLy0
        dxX(1) = GLx0 + (SwOffset + Wwsw + Wnsw1) * Hscl * mSwrev : dxY(1) = GLy0 - DPT * 1000 * 1
        dxLine()
        ' Wnsw2 is a log scale from 100 to 800, so a value v sits at Wnsw2*log(v/100)/log(8).
        ' Example: Wnsw2=30 puts 200 at 10.0 and 500 at about 23.2.
        mx0 = Wnsw2 * (Math.Log10(200) - Math.Log10(100)) / (Math.Log10(800) - Math.Log10(100))
        dxLTy = GradLtype
        dxX(0) = GLx0 + (SwOffset + Wwsw + Wnsw1 + mx0) * Hscl * mSwrev : dxY(0) = GLy0
        dxX(1) = GLx0 + (SwOffset + Wwsw + Wnsw1 + mx0) * Hscl * mSwrev : dxY(1) = GLy0 - DPT * 1000 * 1
        dxLine()
        mx0 = Wnsw2 * (Math.Log10(500) - Math.Log10(100)) / (Math.Log10(800) - Math.Log10(100))
        dxLTy = GradLtype
        dxX(0) = GLx0 + (SwOffset + Wwsw + Wnsw1 + mx0) * Hscl * mSwrev : dxY(0) = GLy0
        dxX(1) = GLx0 + (SwOffset + Wwsw + Wnsw1 + mx0) * Hscl * mSwrev : dxY(1) = GLy0 - DPT * 1000 * 1
        dxLine()
        'Sw値、Ｎ値並び
        dxLay = dxfLayer(5) : dxLTy = dxfLType(5) : dxLCol = dxfLineCol(5) : dxWd = dxfWidth(5) * 100
        ' The Bangou text sits just above the pole top, rotated like the angled line.
        dxRot = FlagAng : dxCSz = dxMojiSz(0) * Hscl : dxMoji = Bangou
        dxX(0) = GLx0 + (1) * Hscl : dxY(0) = GLy0 + 31 * Hscl : dxText()
        dxRot = 0 : dxCSz = dxMojiSz(1) * Hscl
        dxMoji = "Wsw"
        ' Labels are centred by shifting left by half the text width, taking each character as
        ' half the text size wide. "Wsw" therefore subtracts size/2*3/2.
        dxX(0) = GLx0 + (SwOffset + Wwsw / 2) * Hscl * mSwrev - dxMojiSz(1) / 2 * 3 / 2 * Hscl : dxY(0) = GLy0 + 3 * Hscl : dxText()
        dxMoji = "Nsw"
        dxX(0) = GLx0 + (SwOffset + Wwsw + (Wnsw1 + Wnsw2) / 2) * Hscl * mSwrev - dxMojiSz(1) / 2 * 3 / 2 * Hscl : dxY(0) = GLy0 + 3 * Hscl : dxText()
        dxCSz = dxMojiSz(2) * Hscl
        ' The Wwsw band reads 0 to 1000 linearly, with 500 in the middle. The Wnsw1 band reads 0
        ' to 100 linearly, and the log band follows it.
        dxMoji = "0"
        dxX(0) = GLx0 + SwOffset * Hscl * mSwrev - dxMojiSz(2) / 2 / 2 * Hscl : dxY(0) = GLy0 + 0.5 * Hscl : dxText()
        dxMoji = "500"
        dxX(0) = GLx0 + (SwOffset + Wwsw / 2) * Hscl * mSwrev - dxMojiSz(2) / 2 * 3 / 2 * Hscl : dxY(0) = GLy0 + 0.5 * Hscl : dxText()
        dxMoji = "0"
        dxX(0) = GLx0 + (SwOffset + Wwsw) * Hscl * mSwrev - dxMojiSz(2) / 2 / 2 * Hscl : dxY(0) = GLy0 + 0.5 * Hscl : dxText()
        dxMoji = "50"
        dxX(0) = GLx0 + (SwOffset + Wwsw + Wnsw1 / 2) * Hscl * mSwrev - dxMojiSz(2) / 2 * 2 / 2 * Hscl : dxY(0) = GLy0 + 0.5 * Hscl : dxText()
        dxMoji = "100"
        dxX(0) = GLx0 + (SwOffset + Wwsw + Wnsw1) * Hscl * mSwrev - dxMojiSz(2) / 2 * 3 / 2 * Hscl : dxY(0) = GLy0 + 0.5 * Hscl : dxText()
        mx0 = Wnsw2 * (Math.Log10(200) - Math.Log10(100)) / (Math.Log10(800) - Math.Log10(100))
        dxMoji = "200"
        dxX(0) = GLx0 + (SwOffset + Wwsw + Wnsw1 + mx0) * Hscl * mSwrev - dxMojiSz(2) / 2 * 3 / 2 * Hscl : dxY(0) = GLy0 + 0.5 * Hscl : dxText()
        mx0 = Wnsw2 * (Math.Log10(500) - Math.Log10(100)) / (Math.Log10(800) - Math.Log10(100))
        dxMoji = "500"
        dxX(0) = GLx0 + (SwOffset + Wwsw + Wnsw1 + mx0) * Hscl * mSwrev - dxMojiSz(2) / 2 * 3 / 2 * Hscl : dxY(0) = GLy0 + 0.5 * Hscl : dxText()
        If SwRev = 1 Then
            mSwrev = -1
        Else
            mSwrev = 1
        End If
        If NRev = 1 Then
            mNrev = -1
        Else
            mNrev = 1
        End If
        ' The 800 label is skipped when the N graph's start lies within 4 of the Sw frame's end,
        ' so the two sets of labels do not collide.
        If Math.Abs(NOffset * mNrev - (SwOffset + Wwsw + Wnsw1 + Wnsw2) * mSwrev) >= 4 Then
            dxMoji = "800"
            dxX(0) = GLx0 + (SwOffset + Wwsw + Wnsw1 + Wnsw2) * Hscl * mSwrev - dxMojiSz(2) / 2 * 3 / 2 * Hscl : dxY(0) = GLy0 + 0.5 * Hscl : dxText()
        End If
        'Sw点データ
        mtn = -1
        dxLay = dxfLayer(6) : dxLTy = dxfLType(6) : dxLCol = dxfLineCol(6) : dxWd = dxfWidth(6) * 100
        Y0 = 0
        For ii = 0 To N1 - 1
            ' A row is skipped only when Swdata(3,…) is 0 and FunoDraw is 1. Y0 does not advance
            ' for a skipped row, so the next drawn segment also covers that interval.
            If Swdata(3, ii) <> 0 Or FunoDraw <> 1 Then
                Y1 = Swdata(2, ii) * 1000
                ' X1 depends on Swdata(4,…). At 0 it uses Swdata(0,…) on the Wwsw band (0 to
                ' 1000); up to 100 it is linear on Wnsw1; above 800 it sits 0.2 past the frame;
                ' otherwise it is on the log band. Example: Wwsw=10, Wnsw1=10, Wnsw2=30 and a
                ' value of 400 give X1 = 20+30*log(4)/log(8) = 40.
                Select Case Swdata(4, ii)
                    Case 0
                        X1 = Wwsw * Swdata(0, ii) / 1000
                    Case Is <= 100
                        X1 = Wwsw + Wnsw1 * Swdata(4, ii) / 100
                    Case Is > 800
                        X1 = Wwsw + Wnsw1 + Wnsw2 + 0.2
                    Case Else
                        X1 = Wwsw + Wnsw1 + Wnsw2 * (Math.Log10(Swdata(4, ii)) - Math.Log10(100)) / (Math.Log10(800) - Math.Log10(100))
                End Select
                mtn = mtn + 1 : dxX(mtn) = GLx0 + (SwOffset + X1) * Hscl * mSwrev : dxY(mtn) = GLy0 - Y0
                mtn = mtn + 1 : dxX(mtn) = GLx0 + (SwOffset + X1) * Hscl * mSwrev : dxY(mtn) = GLy0 - Y1
                Y0 = Y1
            End If
        Next
        ' If no row is drawn, mtn stays -1 and dxPLn is 0, so the polyline gets a header and
        ' SEQEND but no vertices.
        dxPLn = mtn + 1 : dxPolyline()
        ' With flgNchi 0, the N-value frame, labels and points are all left out.
        If flgNchi = 0 Then Exit Sub
        If NRev = 1 Then
            mNrev = -1
        Else
            mNrev = 1
        End If
        dxLay = dxfLayer(7) : dxLTy = dxfLType(7) : dxLCol = dxfLineCol(7) : dxWd = dxfWidth(7) * 100
        dxPLn = 5
        dxX(0) = GLx0 + NOffset * Hscl * mNrev : dxY(0) = GLy0
        dxX(1) = GLx0 + NOffset * Hscl * mNrev : dxY(1) = GLy0 - DPT * 1000 * 1
        dxX(2) = GLx0 + (NOffset + Nwid) * Hscl * mNrev : dxY(2) = GLy0 - DPT * 1000 * 1
        dxX(3) = GLx0 + (NOffset + Nwid) * Hscl * mNrev : dxY(3) = GLy0
        dxX(4) = GLx0 + NOffset * Hscl * mNrev : dxY(4) = GLy0
        dxPolyline()
        ' Interior grid lines fall every Ndiv up to Nmax, leaving out both edges. Example:
        ' Nmax=50, Ndiv=10 and Nwid=20 give lines at 4, 8, 12 and 16.
        For ii = 1 To Nmax / Ndiv - 1
            dxLTy = GradLtype
            dxX(0) = GLx0 + (NOffset + ii * Nwid * Ndiv / Nmax) * Hscl * mNrev : dxY(0) = GLy0
            dxX(1) = GLx0 + (NOffset + ii * Nwid * Ndiv / Nmax) * Hscl * mNrev : dxY(1) = GLy0 - DPT * 1000 * 1
            dxLine()
        Next
        'N値並び
        dxLay = dxfLayer(8) : dxLTy = dxfLType(8) : dxLCol = dxfLineCol(8)
        dxWd = dxfWidth(8) * 100
        dxRot = 0 : dxCSz = dxMojiSz(3) * Hscl
        dxMoji = "換算Ｎ値"
        ' The heading is centred as four characters, each one full text size wide.
        dxX(0) = GLx0 + (NOffset + Nwid / 2) * Hscl * mNrev - dxMojiSz(3) * 4 / 2 * Hscl : dxY(0) = GLy0 + 3 * Hscl : dxText()
        dxRot = 0 : dxCSz = dxMojiSz(4) * Hscl
        ' Labels run 0, Ndiv, 2*Ndiv and so on up to Nmax, each centred by its own character
        ' count.
        For ii = 0 To Nmax Step Ndiv
            dxMoji = ii.ToString("0")
            dxX(0) = GLx0 + (NOffset + Nwid * ii / Nmax) * Hscl * mNrev - dxMojiSz(4) / 2 * dxMoji.Length / 2 * Hscl : dxY(0) = GLy0 + 0.5 * Hscl : dxText()
        Next
        'N値点データ
        Y0 = 0 : mtn = -1
        dxLay = dxfLayer(9) : dxLTy = dxfLType(9) : dxLCol = dxfLineCol(9) : dxWd = dxfWidth(9) * 100
        ' Each point sits at the middle of its drawn row's depth interval. Values above Nmax are
        ' clamped to the frame's far edge.
        For ii = 0 To N1 - 1
            If Swdata(3, ii) <> 0 Or FunoDraw <> 1 Then
                Y1 = Swdata(2, ii) * 1000
                If Swdata(5, ii) <= Nmax Then
                    X1 = Nwid * Swdata(5, ii) / Nmax
                Else
                    X1 = Nwid
                End If
                jj = (Y0 + Y1) / 2
                mtn = mtn + 1 : dxX(mtn) = GLx0 + (NOffset + X1) * Hscl * mNrev : dxY(mtn) = GLy0 - jj
                Y0 = Y1
            End If
        Next
        dxPLn = mtn + 1 : dxPolyline()
        ' This second pass recomputes X1 and jj exactly as the polyline pass does, so the dots
        ' land on the polyline's vertices.
        Y0 = 0
        For ii = 0 To N1 - 1
            If Swdata(3, ii) <> 0 Or FunoDraw <> 1 Then
                Y1 = Swdata(2, ii) * 1000
                If Swdata(5, ii) <= Nmax Then
                    X1 = Nwid * Swdata(5, ii) / Nmax
                Else
                    X1 = Nwid
                End If
                jj = (Y0 + Y1) / 2
                dxLay = dxfLayer(9) : dxLTy = dxfLType(9) : dxLCol = dxfLineCol(9) : dxWd = dxfWidth(9) * 100
                dxR = NdotW / 2 * Hscl
                dxX(0) = GLx0 + (NOffset + X1) * Hscl * mNrev : dxY(0) = GLy0 - jj
                dxCircle()
                ' For a clamped value, a three-point "<" mark is drawn beside the dot on the frame
                ' side, reaching 0.6*NdotW above and below the point.
                If Swdata(5, ii) > Nmax Then
                    dxPLn = 3
                    dxX(0) = GLx0 + (NOffset + X1 - NdotW * 1.3 + NdotW * 0.6) * Hscl * mNrev : dxY(0) = GLy0 - jj + (NdotW * 0.6) * Hscl
                    dxX(1) = GLx0 + (NOffset + X1 - NdotW * 1.3) * Hscl * mNrev : dxY(1) = GLy0 - jj
                    dxX(2) = GLx0 + (NOffset + X1 - NdotW * 1.3 + NdotW * 0.6) * Hscl * mNrev : dxY(2) = GLy0 - jj - (NdotW * 0.6) * Hscl
                    dxPolyline()
                End If
                If NvalEnt = 1 Then
                    dxLay = dxfLayer(8) : dxLTy = dxfLType(8) : dxLCol = dxfLineCol(8) : dxWd = dxfWidth(8) * 100
                    dxRot = 0 : dxCSz = dxMojiSz(5) * Hscl
                    ' RoundMeth 0 rounds to the nearest whole number; otherwise Int takes the
                    ' whole part. For example, 12.6 shows as 13 or as 12.
                    If RoundMeth = 0 Then
                        dxMoji = Swdata(5, ii).ToString("0")
                    Else
                        dxMoji = (Int(Swdata(5, ii))).ToString("0")
                    End If
                    ' The text sits beyond the frame edge, with a gap of 4 normally or 2 when NRev
                    ' is 1 (4+2*(-1)*1). It is then shifted left by half the size times the
                    ' character count times the width factor dxMojiSz(6), and placed 1*Hscl below
                    ' the point.
                    dxX(0) = GLx0 + (NOffset + Nwid + 4 + 2 * mNrev * NRev) * Hscl * mNrev - dxMojiSz(5) / 2 * dxMoji.Length * dxMojiSz(6) * Hscl : dxY(0) = GLy0 - jj - 1 * Hscl
                    dxText()
                End If
                Y0 = Y1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Appends a CIRCLE as DXF group code/value pairs: a new hex handle, layer, line type name,
    ''' colour number, the centre dxX(0)/dxY(0) and the radius dxR. Each length is multiplied by
    ''' dxfHoseichi and written to three decimals.
    ''' </summary>
    Private Sub dxCircle()

        ' DXi points at the last filled slot, and each pair advances it before writing.
        On Error GoTo ErrProc
        DXi = DXi + 1 : Entity1(DXi) = "  0"
        DXi = DXi + 1 : Entity1(DXi) = "CIRCLE"
        HandleNum += 1
        DXi = DXi + 1 : Entity1(DXi) = "  5"
        DXi = DXi + 1 : Entity1(DXi) = Convert.ToString(HandleNum, 16).ToUpper
        DXi = DXi + 1 : Entity1(DXi) = "  8"
        DXi = DXi + 1 : Entity1(DXi) = dxLay
        DXi = DXi + 1 : Entity1(DXi) = "  6"
        DXi = DXi + 1 : Entity1(DXi) = LTypeTxt(dxLTy)
        DXi = DXi + 1 : Entity1(DXi) = " 62"
        DXi = DXi + 1 : Entity1(DXi) = dxLCol.ToString("0")
        DXi = DXi + 1 : Entity1(DXi) = " 10"
        DXi = DXi + 1 : Entity1(DXi) = Format(dxX(0) * dxfHoseichi, "0.000")
        DXi = DXi + 1 : Entity1(DXi) = " 20"
        DXi = DXi + 1 : Entity1(DXi) = Format(dxY(0) * dxfHoseichi, "0.000")
        DXi = DXi + 1 : Entity1(DXi) = " 40"
        DXi = DXi + 1 : Entity1(DXi) = Format(dxR * dxfHoseichi, "0.000")

        On Error GoTo 0
        Exit Sub

' Error 9 with DXi past MaxEntt means the buffer is full. It grows by 10000 slots with its
' contents kept, and Resume retries the statement that failed.
ErrProc:
        If Err.Number = 9 And DXi > MaxEntt Then
            MaxEntt = MaxEntt + 10000 : ReDim Preserve Entity1(MaxEntt)
            Resume
        End If

    End Sub
    ''' <summary>
    ''' Same layout as dxCircle, but writes a LINE from point 0 to point 1 of dxX/dxY (codes 10/20
    ''' and 11/21) and has no radius.
    ''' </summary>
    Private Sub dxLine()

        On Error GoTo ErrProc
        DXi = DXi + 1 : Entity1(DXi) = "  0"
        DXi = DXi + 1 : Entity1(DXi) = "LINE"
        HandleNum += 1
        DXi = DXi + 1 : Entity1(DXi) = "  5"
        DXi = DXi + 1 : Entity1(DXi) = Convert.ToString(HandleNum, 16).ToUpper
        DXi = DXi + 1 : Entity1(DXi) = "  8"
        DXi = DXi + 1 : Entity1(DXi) = dxLay
        DXi = DXi + 1 : Entity1(DXi) = "  6"
        DXi = DXi + 1 : Entity1(DXi) = LTypeTxt(dxLTy)
        DXi = DXi + 1 : Entity1(DXi) = " 62"
        DXi = DXi + 1 : Entity1(DXi) = dxLCol.ToString("0")
        DXi = DXi + 1 : Entity1(DXi) = " 10"
        DXi = DXi + 1 : Entity1(DXi) = Format(dxX(0) * dxfHoseichi, "0.000")
        DXi = DXi + 1 : Entity1(DXi) = " 20"
        DXi = DXi + 1 : Entity1(DXi) = Format(dxY(0) * dxfHoseichi, "0.000")
        DXi = DXi + 1 : Entity1(DXi) = " 11"
        DXi = DXi + 1 : Entity1(DXi) = Format(dxX(1) * dxfHoseichi, "0.000")
        DXi = DXi + 1 : Entity1(DXi) = " 21"
        DXi = DXi + 1 : Entity1(DXi) = Format(dxY(1) * dxfHoseichi, "0.000")

        On Error GoTo 0
        Exit Sub

ErrProc:
        If Err.Number = 9 And DXi > MaxEntt Then
            MaxEntt = MaxEntt + 10000 : ReDim Preserve Entity1(MaxEntt)
            Resume
        End If

    End Sub
    ''' <summary>
    ''' Writes a POLYLINE header with the vertices-follow flag, a zero base point and flag 128. It
    ''' then writes one VERTEX for each index from 0 to dxPLn-1, each on the same layer, and closes
    ''' with SEQEND. Callers must set dxPLn and fill dxX/dxY first.
    ''' </summary>
    Private Sub dxPolyline()
        Dim plMode As Short = 1
        If plMode = 1 Then

            On Error GoTo ErrProc
            DXi = DXi + 1 : Entity1(DXi) = "  0"
            DXi = DXi + 1 : Entity1(DXi) = "POLYLINE"
            HandleNum += 1
            DXi = DXi + 1 : Entity1(DXi) = "  5"
            DXi = DXi + 1 : Entity1(DXi) = Convert.ToString(HandleNum, 16).ToUpper
            DXi = DXi + 1 : Entity1(DXi) = "  8"
            DXi = DXi + 1 : Entity1(DXi) = dxLay
            DXi = DXi + 1 : Entity1(DXi) = "  6"
            DXi = DXi + 1 : Entity1(DXi) = LTypeTxt(dxLTy)
            DXi = DXi + 1 : Entity1(DXi) = " 62"
            DXi = DXi + 1 : Entity1(DXi) = Format(dxLCol, "0")
            DXi = DXi + 1 : Entity1(DXi) = " 66"
            DXi = DXi + 1 : Entity1(DXi) = "1"
            DXi = DXi + 1 : Entity1(DXi) = " 10"
            DXi = DXi + 1 : Entity1(DXi) = "0.0"
            DXi = DXi + 1 : Entity1(DXi) = " 20"
            DXi = DXi + 1 : Entity1(DXi) = "0.0"
            DXi = DXi + 1 : Entity1(DXi) = " 30"
            DXi = DXi + 1 : Entity1(DXi) = "0.0"
            DXi = DXi + 1 : Entity1(DXi) = " 70"
            DXi = DXi + 1 : Entity1(DXi) = "128"
            ' Each vertex takes its own handle, so an n-point polyline uses n+1 handles.
            For Eni = 0 To dxPLn - 1
                DXi = DXi + 1 : Entity1(DXi) = "  0"
                DXi = DXi + 1 : Entity1(DXi) = "VERTEX"
                HandleNum += 1
                DXi = DXi + 1 : Entity1(DXi) = "  5"
                DXi = DXi + 1 : Entity1(DXi) = Convert.ToString(HandleNum, 16).ToUpper
                DXi = DXi + 1 : Entity1(DXi) = "  8"
                DXi = DXi + 1 : Entity1(DXi) = dxLay
                DXi = DXi + 1 : Entity1(DXi) = " 10"
                DXi = DXi + 1 : Entity1(DXi) = Format(dxX(Eni) * dxfHoseichi, "0.000")
                DXi = DXi + 1 : Entity1(DXi) = " 20"
                DXi = DXi + 1 : Entity1(DXi) = Format(dxY(Eni) * dxfHoseichi, "0.000")
                DXi = DXi + 1 : Entity1(DXi) = " 30"
                DXi = DXi + 1 : Entity1(DXi) = "0.0"
            Next Eni
            DXi = DXi + 1 : Entity1(DXi) = "  0"
            DXi = DXi + 1 : Entity1(DXi) = "SEQEND"

            On Error GoTo 0
            Exit Sub

' Uses the same grow-and-retry rule as the other writers.
ErrProc:
            If Err.Number = 9 And DXi > MaxEntt Then
                MaxEntt = MaxEntt + 10000 : ReDim Preserve Entity1(MaxEntt)
                Resume
            End If

        Else
            For Eni = 1 To dxPLn - 2
                dxX(0) = dxX(Eni)
                dxY(0) = dxY(Eni)
                dxX(1) = dxX(Eni + 1)
                dxY(1) = dxY(Eni + 1)
                dxLine()
            Next Eni
        End If
    End Sub
End Class
