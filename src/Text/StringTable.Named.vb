Namespace Text
Partial Friend Class StringTable
    Public Shared Function A() As String
        Return NameOf(A)
    End Function

    Public Shared Function aA() As String
        Return NameOf(aA)
    End Function

    Public Shared Function aa2() As String
        Return NameOf(aa2)
    End Function

    Public Shared Function ab() As String
        Return NameOf(ab)
    End Function

    Public Shared Function aB2() As String
        Return NameOf(aB2)
    End Function

    Public Shared Function AboutDetailsText() As String
        Return NameOf(AboutDetailsText)
    End Function

    Public Shared Function AboutNoteText() As String
        Return NameOf(AboutNoteText)
    End Function

    Public Shared Function AboutText() As String
        Return NameOf(AboutText)
    End Function

    Public Shared Function aC() As String
        Return "Software\DRARILIX\pipe-tunes\nastavenia"
    End Function

    Public Shared Function ActiveBarTip() As String
        Return NameOf(ActiveBarTip)
    End Function

    Public Shared Function ActiveKindText() As String
        Return NameOf(ActiveKindText)
    End Function

    Public Shared Function ActiveLengthTip() As String
        Return NameOf(ActiveLengthTip)
    End Function

    Public Shared Function ActiveTag() As String
        Return ActiveKindText()
    End Function

    Public Shared Function AddText() As String
        Return NameOf(AddText)
    End Function

    Public Shared Function aG() As String
        Return CachedString64()
    End Function

    Public Shared Function ag2() As String
        Return CachedString67()
    End Function

    Public Shared Function aH() As String
        Return CachedString65()
    End Function

    Public Shared Function ah2() As String
        Return CachedString66()
    End Function

    Public Shared Function aI() As String
        Return CachedString68()
    End Function

    Public Shared Function ai2() As String
        Return CachedString69()
    End Function

    Public Shared Function aJ() As String
        Return CachedString70()
    End Function

    Public Shared Function aj2() As String
        Return CachedString71()
    End Function

    Public Shared Function aK() As String
        Return NameOf(aK)
    End Function

    Public Shared Function ak2() As String
        Return NameOf(ak2)
    End Function

    Public Shared Function aL() As String
        Return NameOf(aL)
    End Function

    Public Shared Function al2() As String
        Return NameOf(al2)
    End Function

    Public Shared Function aM() As String
        Return NameOf(aM)
    End Function

    Public Shared Function am2() As String
        Return NameOf(am2)
    End Function

    Public Shared Function aN() As String
        Return NameOf(aN)
    End Function

    Public Shared Function an2() As String
        Return NameOf(an2)
    End Function

    Public Shared Function aO() As String
        Return NameOf(aO)
    End Function

    Public Shared Function ao2() As String
        Return NameOf(ao2)
    End Function

    Public Shared Function aP() As String
        Return NameOf(aP)
    End Function

    Public Shared Function ap2() As String
        Return NameOf(ap2)
    End Function

    Public Shared Function AppFolderName() As String
        Return NameOf(AppFolderName)
    End Function

    Public Shared Function AppTitle() As String
        Return NameOf(AppTitle)
    End Function

    Public Shared Function aq() As String
        Return "#32770"
    End Function

    Public Shared Function aQ2() As String
        Return "Software\VB and VBA Program Settings\Optimalizacia\nastavenia"
    End Function

    Public Shared Function aR() As String
        Return NameOf(aR)
    End Function

    Public Shared Function ArtistElement() As String
        Return NameOf(ArtistElement)
    End Function

    Public Shared Function [as]() As String
        Return NameOf([as])
    End Function

    Public Shared Function at() As String
        Return NameOf(at)
    End Function

    Public Shared Function au() As String
        Return NameOf(au)
    End Function

    Public Shared Function aU2() As String
        Return NameOf(aU2)
    End Function

    Public Shared Function av() As String
        Return NameOf(av)
    End Function

    Public Shared Function aV2() As String
        Return NameOf(aV2)
    End Function

    Public Shared Function aW() As String
        Return NameOf(aW)
    End Function

    Public Shared Function aw2() As String
        Return NameOf(aw2)
    End Function

    Public Shared Function aX() As String
        Return NameOf(aX)
    End Function

    Public Shared Function ax2() As String
        Return NameOf(ax2)
    End Function

    Public Shared Function ay() As String
        Return NameOf(ay)
    End Function

    Public Shared Function aY2() As String
        Return NameOf(aY2)
    End Function

    Public Shared Function aZ() As String
        Return NameOf(aZ)
    End Function

    Public Shared Function B() As String
        Return NameOf(B)
    End Function

    Public Shared Function b2() As String
        Return NameOf(b2)
    End Function

    Public Shared Function bA() As String
        Return NameOf(bA)
    End Function

    Public Shared Function ba2() As String
        Return NameOf(ba2)
    End Function

    Public Shared Function BA3() As String
        Return NameOf(BA3)
    End Function

    Public Shared Function Ba4() As String
        Return NameOf(Ba4)
    End Function

    Public Shared Function BackText() As String
        Return NameOf(BackText)
    End Function

    Public Shared Function BarCountCaption() As String
        Return NameOf(BarCountCaption)
    End Function

    Public Shared Function bB() As String
        Return NameOf(bB)
    End Function

    Public Shared Function bb2() As String
        Return NameOf(bb2)
    End Function

    Public Shared Function Bb3() As String
        Return NameOf(Bb3)
    End Function

    Public Shared Function BB4() As String
        Return NameOf(BB4)
    End Function

    Public Shared Function Bc() As String
        Return NameOf(Bc)
    End Function

    Public Shared Function bC2() As String
        Return NameOf(bC2)
    End Function

    Public Shared Function bc3() As String
        Return NameOf(bc3)
    End Function

    Public Shared Function bD() As String
        Return NameOf(bD)
    End Function

    Public Shared Function bd2() As String
        Return NameOf(bd2)
    End Function

    Public Shared Function BD3() As String
        Return NameOf(BD3)
    End Function

    Public Shared Function Bd4() As String
        Return NameOf(Bd4)
    End Function

    Public Shared Function bE() As String
        Return NameOf(bE)
    End Function

    Public Shared Function be2() As String
        Return NameOf(be2)
    End Function

    Public Shared Function BE3() As String
        Return NameOf(BE3)
    End Function

    Public Shared Function bF() As String
        Return NameOf(bF)
    End Function

    Public Shared Function bf2() As String
        Return NameOf(bf2)
    End Function

    Public Shared Function Bg() As String
        Return NameOf(Bg)
    End Function

    Public Shared Function BG2() As String
        Return NameOf(BG2)
    End Function

    Public Shared Function bG3() As String
        Return NameOf(bG3)
    End Function

    Public Shared Function bg4() As String
        Return NameOf(bg4)
    End Function

    Public Shared Function bH() As String
        Return NameOf(bH)
    End Function

    Public Shared Function bh2() As String
        Return NameOf(bh2)
    End Function

    Public Shared Function Bh3() As String
        Return NameOf(Bh3)
    End Function

    Public Shared Function BH4() As String
        Return NameOf(BH4)
    End Function

    Public Shared Function bI() As String
        Return NameOf(bI)
    End Function

    Public Shared Function bi2() As String
        Return NameOf(bi2)
    End Function

    Public Shared Function Bi3() As String
        Return NameOf(Bi3)
    End Function

    Public Shared Function BI4() As String
        Return NameOf(BI4)
    End Function

    Public Shared Function Bj() As String
        Return NameOf(Bj)
    End Function

    Public Shared Function BJ2() As String
        Return NameOf(BJ2)
    End Function

    Public Shared Function bJ3() As String
        Return NameOf(bJ3)
    End Function

    Public Shared Function bj4() As String
        Return NameOf(bj4)
    End Function

    Public Shared Function BK() As String
        Return NameOf(BK)
    End Function

    Public Shared Function Bk2() As String
        Return "yyyy-MM-dd HH:mm:ss"
    End Function

    Public Shared Function bK3() As String
        Return NameOf(bK3)
    End Function

    Public Shared Function bk4() As String
        Return NameOf(bk4)
    End Function

    Public Shared Function BL() As String
        Return NameOf(BL)
    End Function

    Public Shared Function Bl2() As String
        Return NameOf(Bl2)
    End Function

    Public Shared Function bL3() As String
        Return NameOf(bL3)
    End Function

    Public Shared Function bl4() As String
        Return NameOf(bl4)
    End Function

    Public Shared Function BlocksInGame() As String
        Return NameOf(BlocksInGame)
    End Function

    Public Shared Function BM() As String
        Return NameOf(BM)
    End Function

    Public Shared Function Bm2() As String
        Return NameOf(Bm2)
    End Function

    Public Shared Function bM3() As String
        Return NameOf(bM3)
    End Function

    Public Shared Function bm4() As String
        Return NameOf(bm4)
    End Function

    Public Shared Function BN() As String
        Return NameOf(BN)
    End Function

    Public Shared Function Bn2() As String
        Return NameOf(Bn2)
    End Function

    Public Shared Function bN3() As String
        Return NameOf(bN3)
    End Function

    Public Shared Function bn4() As String
        Return NameOf(bn4)
    End Function

    Public Shared Function BO() As String
        Return NameOf(BO)
    End Function

    Public Shared Function Bo2() As String
        Return NameOf(Bo2)
    End Function

    Public Shared Function bO3() As String
        Return NameOf(bO3)
    End Function

    Public Shared Function bo4() As String
        Return NameOf(bo4)
    End Function

    Public Shared Function BP() As String
        Return NameOf(BP)
    End Function

    Public Shared Function Bp2() As String
        Return NameOf(Bp2)
    End Function

    Public Shared Function bP3() As String
        Return NameOf(bP3)
    End Function

    Public Shared Function bp4() As String
        Return NameOf(bp4)
    End Function

    Public Shared Function BQ() As String
        Return NameOf(BQ)
    End Function

    Public Shared Function Bq2() As String
        Return NameOf(Bq2)
    End Function

    Public Shared Function bQ3() As String
        Return NameOf(bQ3)
    End Function

    Public Shared Function bq4() As String
        Return NameOf(bq4)
    End Function

    Public Shared Function BR() As String
        Return NameOf(BR)
    End Function

    Public Shared Function Br2() As String
        Return NameOf(Br2)
    End Function

    Public Shared Function bR3() As String
        Return NameOf(bR3)
    End Function

    Public Shared Function br4() As String
        Return NameOf(br4)
    End Function

    Public Shared Function BrakeStrip() As String
        Return NameOf(BrakeStrip)
    End Function

    Public Shared Function BS() As String
        Return NameOf(BS)
    End Function

    Public Shared Function Bs2() As String
        Return NameOf(Bs2)
    End Function

    Public Shared Function bS3() As String
        Return NameOf(bS3)
    End Function

    Public Shared Function bs4() As String
        Return NameOf(bs4)
    End Function

    Public Shared Function BT() As String
        Return NameOf(BT)
    End Function

    Public Shared Function Bt2() As String
        Return NameOf(Bt2)
    End Function

    Public Shared Function bT3() As String
        Return NameOf(bT3)
    End Function

    Public Shared Function bt4() As String
        Return NameOf(bt4)
    End Function

    Public Shared Function BU() As String
        Return NameOf(BU)
    End Function

    Public Shared Function Bu2() As String
        Return NameOf(Bu2)
    End Function

    Public Shared Function bU3() As String
        Return NameOf(bU3)
    End Function

    Public Shared Function bu4() As String
        Return NameOf(bu4)
    End Function

    Public Shared Function BV() As String
        Return NameOf(BV)
    End Function

    Public Shared Function Bv2() As String
        Return NameOf(Bv2)
    End Function

    Public Shared Function bV3() As String
        Return NameOf(bV3)
    End Function

    Public Shared Function bv4() As String
        Return NameOf(bv4)
    End Function

    Public Shared Function BW() As String
        Return NameOf(BW)
    End Function

    Public Shared Function Bw2() As String
        Return NameOf(Bw2)
    End Function

    Public Shared Function bW3() As String
        Return NameOf(bW3)
    End Function

    Public Shared Function bw4() As String
        Return NameOf(bw4)
    End Function

    Public Shared Function BX() As String
        Return NameOf(BX)
    End Function

    Public Shared Function Bx2() As String
        Return NameOf(Bx2)
    End Function

    Public Shared Function bX3() As String
        Return NameOf(bX3)
    End Function

    Public Shared Function bx4() As String
        Return NameOf(bx4)
    End Function

    Public Shared Function BY() As String
        Return NameOf(BY)
    End Function

    Public Shared Function By2() As String
        Return NameOf(By2)
    End Function

    Public Shared Function bY3() As String
        Return NameOf(bY3)
    End Function

    Public Shared Function by4() As String
        Return NameOf(by4)
    End Function

    Public Shared Function BZ() As String
        Return NameOf(BZ)
    End Function

    Public Shared Function Bz2() As String
        Return NameOf(Bz2)
    End Function

    Public Shared Function bZ3() As String
        Return NameOf(bZ3)
    End Function

    Public Shared Function bz4() As String
        Return NameOf(bz4)
    End Function

    Public Shared Function C() As String
        Return NameOf(C)
    End Function

    Public Shared Function CA() As String
        Return NameOf(CA)
    End Function

    Public Shared Function Ca2() As String
        Return NameOf(Ca2)
    End Function

    Public Shared Function cA3() As String
        Return NameOf(cA3)
    End Function

    Public Shared Function ca4() As String
        Return NameOf(ca4)
    End Function

    Public Shared Function CachedStringH() As String
        Return NameOf(CachedStringH)
    End Function

    Public Shared Function CachedStringU() As String
        Return NameOf(CachedStringU)
    End Function

    Public Shared Function CalculationsCaption() As String
        Return NameOf(CalculationsCaption)
    End Function

    Public Shared Function CancelText() As String
        Return NameOf(CancelText)
    End Function

    Public Shared Function cb() As String
        Return NameOf(cb)
    End Function

    Public Shared Function CB2() As String
        Return NameOf(CB2)
    End Function

    Public Shared Function Cb3() As String
        Return NameOf(Cb3)
    End Function

    Public Shared Function cB4() As String
        Return NameOf(cB4)
    End Function

    Public Shared Function cc() As String
        Return NameOf(cc)
    End Function

    Public Shared Function Cc2() As String
        Return NameOf(Cc2)
    End Function

    Public Shared Function CC3() As String
        Return NameOf(CC3)
    End Function

    Public Shared Function cC4() As String
        Return NameOf(cC4)
    End Function

    Public Shared Function Cd() As String
        Return NameOf(Cd)
    End Function

    Public Shared Function cd2() As String
        Return NameOf(cd2)
    End Function

    Public Shared Function CD3() As String
        Return NameOf(CD3)
    End Function

    Public Shared Function cD4() As String
        Return NameOf(cD4)
    End Function

    Public Shared Function Ce() As String
        Return NameOf(Ce)
    End Function

    Public Shared Function CE2() As String
        Return NameOf(CE2)
    End Function

    Public Shared Function cE3() As String
        Return NameOf(cE3)
    End Function

    Public Shared Function ce4() As String
        Return NameOf(ce4)
    End Function

    Public Shared Function Cf() As String
        Return NameOf(Cf)
    End Function

    Public Shared Function CF2() As String
        Return NameOf(CF2)
    End Function

    Public Shared Function cF3() As String
        Return NameOf(cF3)
    End Function

    Public Shared Function cf4() As String
        Return NameOf(cf4)
    End Function

    Public Shared Function CG() As String
        Return NameOf(CG)
    End Function

    Public Shared Function Cg2() As String
        Return NameOf(Cg2)
    End Function

    Public Shared Function cG3() As String
        Return NameOf(cG3)
    End Function

    Public Shared Function cg4() As String
        Return NameOf(cg4)
    End Function

    Public Shared Function CH() As String
        Return NameOf(CH)
    End Function

    Public Shared Function Ch2() As String
        Return NameOf(Ch2)
    End Function

    Public Shared Function cH3() As String
        Return NameOf(cH3)
    End Function

    Public Shared Function ch4() As String
        Return NameOf(ch4)
    End Function

    Public Shared Function ChunkSizeCaptionKey() As String
        Return NameOf(ChunkSizeCaptionKey)
    End Function

    Public Shared Function CI() As String
        Return NameOf(CI)
    End Function

    Public Shared Function Ci2() As String
        Return NameOf(Ci2)
    End Function

    Public Shared Function cI3() As String
        Return NameOf(cI3)
    End Function

    Public Shared Function ci4() As String
        Return NameOf(ci4)
    End Function

    Public Shared Function CJ() As String
        Return NameOf(CJ)
    End Function

    Public Shared Function Cj2() As String
        Return NameOf(Cj2)
    End Function

    Public Shared Function cJ3() As String
        Return NameOf(cJ3)
    End Function

    Public Shared Function cj4() As String
        Return NameOf(cj4)
    End Function

    Public Shared Function CK() As String
        Return NameOf(CK)
    End Function

    Public Shared Function Ck2() As String
        Return NameOf(Ck2)
    End Function

    Public Shared Function cK3() As String
        Return NameOf(cK3)
    End Function

    Public Shared Function ck4() As String
        Return NameOf(ck4)
    End Function

    Public Shared Function CL() As String
        Return NameOf(CL)
    End Function

    Public Shared Function Cl2() As String
        Return NameOf(Cl2)
    End Function

    Public Shared Function cL3() As String
        Return NameOf(cL3)
    End Function

    Public Shared Function cl4() As String
        Return NameOf(cl4)
    End Function

    Public Shared Function Close() As String
        Return NameOf(Close)
    End Function

    Public Shared Function CloseText() As String
        Return NameOf(CloseText)
    End Function

    Public Shared Function CM() As String
        Return NameOf(CM)
    End Function

    Public Shared Function Cm2() As String
        Return NameOf(Cm2)
    End Function

    Public Shared Function cM3() As String
        Return NameOf(cM3)
    End Function

    Public Shared Function cm4() As String
        Return NameOf(cm4)
    End Function

    Public Shared Function cn() As String
        Return GetCachedString287()
    End Function

    Public Shared Function CN2() As String
        Return NameOf(CN2)
    End Function

    Public Shared Function Cn3() As String
        Return NameOf(Cn3)
    End Function

    Public Shared Function cN4() As String
        Return NameOf(cN4)
    End Function

    Public Shared Function CO() As String
        Return NameOf(CO)
    End Function

    Public Shared Function Co2() As String
        Return NameOf(Co2)
    End Function

    Public Shared Function cO3() As String
        Return NameOf(cO3)
    End Function

    Public Shared Function co4() As String
        Return NameOf(co4)
    End Function

    Public Shared Function Colon() As String
        Return NameOf(Colon)
    End Function

    Public Shared Function ColonPlayers() As String
        Return NameOf(ColonPlayers)
    End Function

    Public Shared Function ColorCaption() As String
        Return NameOf(ColorCaption)
    End Function

    Public Shared Function ColumnNamePrefix() As String
        Return GetCachedString287()
    End Function

    Public Shared Function CountTitle() As String
        Return NameOf(CountTitle)
    End Function

    Public Shared Function CP() As String
        Return NameOf(CP)
    End Function

    Public Shared Function Cp2() As String
        Return NameOf(Cp2)
    End Function

    Public Shared Function cP3() As String
        Return NameOf(cP3)
    End Function

    Public Shared Function cp4() As String
        Return NameOf(cp4)
    End Function

    Public Shared Function CQ() As String
        Return NameOf(CQ)
    End Function

    Public Shared Function Cq2() As String
        Return NameOf(Cq2)
    End Function

    Public Shared Function cQ3() As String
        Return NameOf(cQ3)
    End Function

    Public Shared Function cq4() As String
        Return NameOf(cq4)
    End Function

    Public Shared Function CR() As String
        Return NameOf(CR)
    End Function

    Public Shared Function Cr2() As String
        Return NameOf(Cr2)
    End Function

    Public Shared Function cR3() As String
        Return NameOf(cR3)
    End Function

    Public Shared Function cr4() As String
        Return NameOf(cr4)
    End Function

    Public Shared Function CS() As String
        Return NameOf(CS)
    End Function

    Public Shared Function Cs2() As String
        Return NameOf(Cs2)
    End Function

    Public Shared Function cS3() As String
        Return NameOf(cS3)
    End Function

    Public Shared Function cs4() As String
        Return NameOf(cs4)
    End Function

    Public Shared Function CsvFilterKey() As String
        Return NameOf(CsvFilterKey) & "|*.xlsx"
    End Function

    Public Shared Function CT() As String
        Return NameOf(CT)
    End Function

    Public Shared Function Ct2() As String
        Return NameOf(Ct2)
    End Function

    Public Shared Function cT3() As String
        Return NameOf(cT3)
    End Function

    Public Shared Function ct4() As String
        Return NameOf(ct4)
    End Function

    Public Shared Function CU() As String
        Return NameOf(CU)
    End Function

    Public Shared Function Cu2() As String
        Return NameOf(Cu2)
    End Function

    Public Shared Function cU3() As String
        Return NameOf(cU3)
    End Function

    Public Shared Function cu4() As String
        Return NameOf(cu4)
    End Function

    Public Shared Function CV() As String
        Return NameOf(CV)
    End Function

    Public Shared Function Cv2() As String
        Return NameOf(Cv2)
    End Function

    Public Shared Function cV3() As String
        Return NameOf(cV3)
    End Function

    Public Shared Function cv4() As String
        Return NameOf(cv4)
    End Function

    Public Shared Function CW() As String
        Return NameOf(CW)
    End Function

    Public Shared Function Cw2() As String
        Return NameOf(Cw2)
    End Function

    Public Shared Function cW3() As String
        Return NameOf(cW3)
    End Function

    Public Shared Function cw4() As String
        Return NameOf(cw4)
    End Function

    Public Shared Function CX() As String
        Return NameOf(CX)
    End Function

    Public Shared Function Cx2() As String
        Return NameOf(Cx2)
    End Function

    Public Shared Function cX3() As String
        Return NameOf(cX3)
    End Function

    Public Shared Function cx4() As String
        Return NameOf(cx4)
    End Function

    Public Shared Function CY() As String
        Return NameOf(CY)
    End Function

    Public Shared Function Cy2() As String
        Return NameOf(Cy2)
    End Function

    Public Shared Function cY3() As String
        Return NameOf(cY3)
    End Function

    Public Shared Function cy4() As String
        Return NameOf(cy4)
    End Function

    Public Shared Function Cz() As String
        Return NameOf(Cz)
    End Function

    Public Shared Function CZ2() As String
        Return NameOf(CZ2)
    End Function

    Public Shared Function cZ3() As String
        Return NameOf(cZ3)
    End Function

    Public Shared Function cz4() As String
        Return NameOf(cz4)
    End Function

    Public Shared Function d() As String
        Return NameOf(d)
    End Function

    Public Shared Function DA() As String
        Return NameOf(DA)
    End Function

    Public Shared Function Da2() As String
        Return NameOf(Da2)
    End Function

    Public Shared Function dA3() As String
        Return NameOf(dA3)
    End Function

    Public Shared Function da4() As String
        Return NameOf(da4)
    End Function

    Public Shared Function DateFormat() As String
        Return "yyyy-MM-dd"
    End Function

    Public Shared Function DB() As String
        Return NameOf(DB)
    End Function

    Public Shared Function Db2() As String
        Return NameOf(Db2)
    End Function

    Public Shared Function dB3() As String
        Return NameOf(dB3)
    End Function

    Public Shared Function db4() As String
        Return NameOf(db4)
    End Function

    Public Shared Function dC() As String
        Return NameOf(dC)
    End Function

    Public Shared Function DC2() As String
        Return NameOf(DC2)
    End Function

    Public Shared Function Dc3() As String
        Return NameOf(Dc3)
    End Function

    Public Shared Function dc4() As String
        Return NameOf(dc4)
    End Function

    Public Shared Function DD() As String
        Return NameOf(DD)
    End Function

    Public Shared Function Dd2() As String
        Return NameOf(Dd2)
    End Function

    Public Shared Function dD3() As String
        Return NameOf(dD3)
    End Function

    Public Shared Function dd4() As String
        Return NameOf(dd4)
    End Function

    Public Shared Function DE() As String
        Return NameOf(DE)
    End Function

    Public Shared Function De2() As String
        Return NameOf(De2)
    End Function

    Public Shared Function dE3() As String
        Return NameOf(dE3)
    End Function

    Public Shared Function de4() As String
        Return NameOf(de4)
    End Function

    Public Shared Function DefaultFileName() As String
        Return NameOf(DefaultFileName)
    End Function

    Public Shared Function DefaultStatusKey() As String
        Return NameOf(DefaultStatusKey)
    End Function

    Public Shared Function DefaultText() As String
        Return String.Empty
    End Function

    Public Shared Function DefaultTitle() As String
        Return NameOf(DefaultTitle)
    End Function

    Public Shared Function DefaultValue() As String
        Return String.Empty
    End Function

    Public Shared Function DF() As String
        Return NameOf(DF)
    End Function

    Public Shared Function Df2() As String
        Return NameOf(Df2)
    End Function

    Public Shared Function dF3() As String
        Return NameOf(dF3)
    End Function

    Public Shared Function df4() As String
        Return NameOf(df4)
    End Function

    Public Shared Function DG() As String
        Return NameOf(DG)
    End Function

    Public Shared Function Dg2() As String
        Return NameOf(Dg2)
    End Function

    Public Shared Function dG3() As String
        Return NameOf(dG3)
    End Function

    Public Shared Function dg4() As String
        Return NameOf(dg4)
    End Function

    Public Shared Function DH() As String
        Return NameOf(DH)
    End Function

    Public Shared Function Dh2() As String
        Return NameOf(Dh2)
    End Function

    Public Shared Function dH3() As String
        Return NameOf(dH3)
    End Function

    Public Shared Function dh4() As String
        Return NameOf(dh4)
    End Function

    Public Shared Function DI() As String
        Return NameOf(DI)
    End Function

    Public Shared Function Di2() As String
        Return NameOf(Di2)
    End Function

    Public Shared Function dI3() As String
        Return NameOf(dI3)
    End Function

    Public Shared Function di4() As String
        Return NameOf(di4)
    End Function

    Public Shared Function DimensionHeader() As String
        Return NameOf(DimensionHeader)
    End Function

    Public Shared Function DimensionText() As String
        Return GetCachedString287()
    End Function

    Public Shared Function DirectPrint() As String
        Return NameOf(DirectPrint)
    End Function

    Public Shared Function DiscountCaptionKey() As String
        Return NameOf(DiscountCaptionKey)
    End Function

    Public Shared Function DiscountSeparator() As String
        Return NameOf(DiscountSeparator)
    End Function

    Public Shared Function DisplayNameSeparator() As String
        Return NameOf(DisplayNameSeparator)
    End Function

    Public Shared Function DJ() As String
        Return NameOf(DJ)
    End Function

    Public Shared Function Dj2() As String
        Return NameOf(Dj2)
    End Function

    Public Shared Function dJ3() As String
        Return NameOf(dJ3)
    End Function

    Public Shared Function dj4() As String
        Return NameOf(dj4)
    End Function

    Public Shared Function DK() As String
        Return NameOf(DK)
    End Function

    Public Shared Function Dk2() As String
        Return NameOf(Dk2)
    End Function

    Public Shared Function dK3() As String
        Return NameOf(dK3)
    End Function

    Public Shared Function dk4() As String
        Return NameOf(dk4)
    End Function

    Public Shared Function DL() As String
        Return NameOf(DL)
    End Function

    Public Shared Function Dl2() As String
        Return NameOf(Dl2)
    End Function

    Public Shared Function dL3() As String
        Return NameOf(dL3)
    End Function

    Public Shared Function dl4() As String
        Return NameOf(dl4)
    End Function

    Public Shared Function DM() As String
        Return NameOf(DM)
    End Function

    Public Shared Function Dm2() As String
        Return NameOf(Dm2)
    End Function

    Public Shared Function dM3() As String
        Return NameOf(dM3)
    End Function

    Public Shared Function dm4() As String
        Return NameOf(dm4)
    End Function

    Public Shared Function DN() As String
        Return NameOf(DN)
    End Function

    Public Shared Function Dn2() As String
        Return NameOf(Dn2)
    End Function

    Public Shared Function dN3() As String
        Return NameOf(dN3)
    End Function

    Public Shared Function dn4() As String
        Return NameOf(dn4)
    End Function

    Public Shared Function [DO]() As String
        Return NameOf([DO])
    End Function

    Public Shared Function Do2() As String
        Return NameOf(Do2)
    End Function

    Public Shared Function dO3() As String
        Return NameOf(dO3)
    End Function

    Public Shared Function do4() As String
        Return NameOf(do4)
    End Function

    Public Shared Function Dot() As String
        Return NameOf(Dot)
    End Function

    Public Shared Function DP() As String
        Return NameOf(DP)
    End Function

    Public Shared Function Dp2() As String
        Return NameOf(Dp2)
    End Function

    Public Shared Function dP3() As String
        Return NameOf(dP3)
    End Function

    Public Shared Function dp4() As String
        Return NameOf(dp4)
    End Function

    Public Shared Function DQ() As String
        Return NameOf(DQ)
    End Function

    Public Shared Function Dq2() As String
        Return NameOf(Dq2)
    End Function

    Public Shared Function dQ3() As String
        Return NameOf(dQ3)
    End Function

    Public Shared Function dq4() As String
        Return NameOf(dq4)
    End Function

    Public Shared Function DR() As String
        Return NameOf(DR)
    End Function

    Public Shared Function Dr2() As String
        Return NameOf(Dr2)
    End Function

    Public Shared Function dR3() As String
        Return NameOf(dR3)
    End Function

    Public Shared Function dr4() As String
        Return NameOf(dr4)
    End Function

    Public Shared Function DS() As String
        Return NameOf(DS) & " {0}"
    End Function

    Public Shared Function Ds2() As String
        Return NameOf(Ds2)
    End Function

    Public Shared Function dS3() As String
        Return NameOf(dS3)
    End Function

    Public Shared Function ds4() As String
        Return NameOf(ds4)
    End Function

    Public Shared Function DT() As String
        Return NameOf(DT)
    End Function

    Public Shared Function Dt2() As String
        Return NameOf(Dt2)
    End Function

    Public Shared Function dT3() As String
        Return NameOf(dT3)
    End Function

    Public Shared Function dt4() As String
        Return NameOf(dt4)
    End Function

    Public Shared Function DU() As String
        Return NameOf(DU)
    End Function

    Public Shared Function Du2() As String
        Return NameOf(Du2)
    End Function

    Public Shared Function dU3() As String
        Return NameOf(dU3)
    End Function

    Public Shared Function du4() As String
        Return NameOf(du4)
    End Function

    Public Shared Function DV() As String
        Return NameOf(DV)
    End Function

    Public Shared Function Dv2() As String
        Return NameOf(Dv2)
    End Function

    Public Shared Function dV3() As String
        Return NameOf(dV3)
    End Function

    Public Shared Function dv4() As String
        Return NameOf(dv4)
    End Function

    Public Shared Function DW() As String
        Return NameOf(DW)
    End Function

    Public Shared Function Dw2() As String
        Return NameOf(Dw2)
    End Function

    Public Shared Function dW3() As String
        Return NameOf(dW3)
    End Function

    Public Shared Function dw4() As String
        Return NameOf(dw4)
    End Function

    Public Shared Function DX() As String
        Return NameOf(DX)
    End Function

    Public Shared Function Dx2() As String
        Return NameOf(Dx2)
    End Function

    Public Shared Function dX3() As String
        Return NameOf(dX3)
    End Function

    Public Shared Function dx4() As String
        Return NameOf(dx4)
    End Function

    Public Shared Function DY() As String
        Return NameOf(DY)
    End Function

    Public Shared Function Dy2() As String
        Return NameOf(Dy2)
    End Function

    Public Shared Function dY3() As String
        Return NameOf(dY3)
    End Function

    Public Shared Function dy4() As String
        Return NameOf(dy4)
    End Function

    Public Shared Function DZ() As String
        Return NameOf(DZ)
    End Function

    Public Shared Function Dz2() As String
        Return NameOf(Dz2)
    End Function

    Public Shared Function dZ3() As String
        Return NameOf(dZ3)
    End Function

    Public Shared Function dz4() As String
        Return NameOf(dz4)
    End Function

    Public Shared Function E() As String
        Return NameOf(E)
    End Function

    Public Shared Function e2() As String
        Return NameOf(e2)
    End Function

    Public Shared Function EA() As String
        Return NameOf(EA)
    End Function

    Public Shared Function Ea2() As String
        Return NameOf(Ea2)
    End Function

    Public Shared Function eA3() As String
        Return NameOf(eA3)
    End Function

    Public Shared Function ea4() As String
        Return NameOf(ea4)
    End Function

    Public Shared Function EB() As String
        Return NameOf(EB)
    End Function

    Public Shared Function Eb2() As String
        Return NameOf(Eb2)
    End Function

    Public Shared Function eB3() As String
        Return NameOf(eB3)
    End Function

    Public Shared Function eb4() As String
        Return NameOf(eb4)
    End Function

    Public Shared Function EC() As String
        Return NameOf(EC)
    End Function

    Public Shared Function Ec2() As String
        Return NameOf(Ec2)
    End Function

    Public Shared Function eC3() As String
        Return NameOf(eC3)
    End Function

    Public Shared Function ec4() As String
        Return NameOf(ec4)
    End Function

    Public Shared Function ED() As String
        Return NameOf(ED)
    End Function

    Public Shared Function Ed2() As String
        Return NameOf(Ed2)
    End Function

    Public Shared Function eD3() As String
        Return NameOf(eD3)
    End Function

    Public Shared Function ed4() As String
        Return NameOf(ed4)
    End Function

    Public Shared Function EditMenuText() As String
        Return NameOf(EditMenuText)
    End Function

    Public Shared Function eE() As String
        Return NameOf(eE)
    End Function

    Public Shared Function EE2() As String
        Return NameOf(EE2)
    End Function

    Public Shared Function Ee3() As String
        Return NameOf(Ee3)
    End Function

    Public Shared Function ee4() As String
        Return NameOf(ee4)
    End Function

    Public Shared Function EF() As String
        Return NameOf(EF)
    End Function

    Public Shared Function Ef2() As String
        Return NameOf(Ef2)
    End Function

    Public Shared Function eF3() As String
        Return NameOf(eF3)
    End Function

    Public Shared Function ef4() As String
        Return NameOf(ef4)
    End Function

    Public Shared Function EG() As String
        Return NameOf(EG)
    End Function

    Public Shared Function Eg2() As String
        Return NameOf(Eg2)
    End Function

    Public Shared Function eG3() As String
        Return NameOf(eG3)
    End Function

    Public Shared Function eg4() As String
        Return NameOf(eg4)
    End Function

    Public Shared Function EH() As String
        Return NameOf(EH)
    End Function

    Public Shared Function Eh2() As String
        Return NameOf(Eh2)
    End Function

    Public Shared Function eH3() As String
        Return NameOf(eH3)
    End Function

    Public Shared Function eh4() As String
        Return NameOf(eh4)
    End Function

    Public Shared Function EI() As String
        Return NameOf(EI)
    End Function

    Public Shared Function Ei2() As String
        Return NameOf(Ei2)
    End Function

    Public Shared Function eI3() As String
        Return NameOf(eI3)
    End Function

    Public Shared Function ei4() As String
        Return NameOf(ei4)
    End Function

    Public Shared Function EJ() As String
        Return NameOf(EJ)
    End Function

    Public Shared Function Ej2() As String
        Return NameOf(Ej2)
    End Function

    Public Shared Function eJ3() As String
        Return NameOf(eJ3)
    End Function

    Public Shared Function ej4() As String
        Return NameOf(ej4)
    End Function

    Public Shared Function EK() As String
        Return NameOf(EK)
    End Function

    Public Shared Function Ek2() As String
        Return NameOf(Ek2)
    End Function

    Public Shared Function eK3() As String
        Return NameOf(eK3)
    End Function

    Public Shared Function ek4() As String
        Return NameOf(ek4)
    End Function

    Public Shared Function EL() As String
        Return NameOf(EL)
    End Function

    Public Shared Function El2() As String
        Return NameOf(El2)
    End Function

    Public Shared Function eL3() As String
        Return NameOf(eL3)
    End Function

    Public Shared Function el4() As String
        Return NameOf(el4)
    End Function

    Public Shared Function EM() As String
        Return NameOf(EM)
    End Function

    Public Shared Function Em2() As String
        Return NameOf(Em2)
    End Function

    Public Shared Function eM3() As String
        Return NameOf(eM3)
    End Function

    Public Shared Function em4() As String
        Return NameOf(em4)
    End Function

    Public Shared Function EmptyText() As String
        Return String.Empty
    End Function

    Public Shared Function EmptyValue() As String
        Return String.Empty
    End Function

    Public Shared Function EN() As String
        Return NameOf(EN)
    End Function

    Public Shared Function En2() As String
        Return NameOf(En2)
    End Function

    Public Shared Function eN3() As String
        Return NameOf(eN3)
    End Function

    Public Shared Function en4() As String
        Return NameOf(en4)
    End Function

    Public Shared Function EO() As String
        Return NameOf(EO)
    End Function

    Public Shared Function Eo2() As String
        Return NameOf(Eo2)
    End Function

    Public Shared Function eO3() As String
        Return NameOf(eO3)
    End Function

    Public Shared Function eo4() As String
        Return NameOf(eo4)
    End Function

    Public Shared Function EP() As String
        Return NameOf(EP)
    End Function

    Public Shared Function Ep2() As String
        Return NameOf(Ep2)
    End Function

    Public Shared Function eP3() As String
        Return NameOf(eP3)
    End Function

    Public Shared Function ep4() As String
        Return NameOf(ep4)
    End Function

    Public Shared Function EQ() As String
        Return NameOf(EQ)
    End Function

    Public Shared Function Eq2() As String
        Return NameOf(Eq2)
    End Function

    Public Shared Function eQ3() As String
        Return NameOf(eQ3)
    End Function

    Public Shared Function eq4() As String
        Return NameOf(eq4)
    End Function

    Public Shared Function ER() As String
        Return NameOf(ER)
    End Function

    Public Shared Function Er2() As String
        Return NameOf(Er2)
    End Function

    Public Shared Function eR3() As String
        Return NameOf(eR3)
    End Function

    Public Shared Function er4() As String
        Return NameOf(er4)
    End Function

    Public Shared Function ES() As String
        Return NameOf(ES)
    End Function

    Public Shared Function Es2() As String
        Return NameOf(Es2)
    End Function

    Public Shared Function eS3() As String
        Return NameOf(eS3)
    End Function

    Public Shared Function es4() As String
        Return NameOf(es4)
    End Function

    Public Shared Function ET() As String
        Return NameOf(ET)
    End Function

    Public Shared Function Et2() As String
        Return NameOf(Et2)
    End Function

    Public Shared Function eT3() As String
        Return NameOf(eT3)
    End Function

    Public Shared Function et4() As String
        Return NameOf(et4)
    End Function

    Public Shared Function EU() As String
        Return NameOf(EU)
    End Function

    Public Shared Function Eu2() As String
        Return NameOf(Eu2)
    End Function

    Public Shared Function eU3() As String
        Return NameOf(eU3)
    End Function

    Public Shared Function eu4() As String
        Return NameOf(eu4)
    End Function

    Public Shared Function EV() As String
        Return NameOf(EV)
    End Function

    Public Shared Function Ev2() As String
        Return NameOf(Ev2)
    End Function

    Public Shared Function eV3() As String
        Return NameOf(eV3)
    End Function

    Public Shared Function ev4() As String
        Return NameOf(ev4)
    End Function

    Public Shared Function EvaluationGroupTitle() As String
        Return NameOf(EvaluationGroupTitle)
    End Function

    Public Shared Function EW() As String
        Return NameOf(EW)
    End Function

    Public Shared Function Ew2() As String
        Return NameOf(Ew2)
    End Function

    Public Shared Function eW3() As String
        Return NameOf(eW3)
    End Function

    Public Shared Function ew4() As String
        Return NameOf(ew4)
    End Function

    Public Shared Function EX() As String
        Return NameOf(EX)
    End Function

    Public Shared Function Ex2() As String
        Return NameOf(Ex2)
    End Function

    Public Shared Function eX3() As String
        Return NameOf(eX3)
    End Function

    Public Shared Function ex4() As String
        Return NameOf(ex4)
    End Function

    Public Shared Function ExitText() As String
        Return NameOf(ExitText)
    End Function

    Public Shared Function ExportDoneMessageKey() As String
        Return NameOf(ExportDoneMessageKey)
    End Function

    Public Shared Function ExportErrorTitleKey() As String
        Return NameOf(ExportErrorTitleKey)
    End Function

    Public Shared Function ExportText() As String
        Return NameOf(ExportText)
    End Function

    Public Shared Function EY() As String
        Return NameOf(EY)
    End Function

    Public Shared Function Ey2() As String
        Return NameOf(Ey2)
    End Function

    Public Shared Function eY3() As String
        Return NameOf(eY3)
    End Function

    Public Shared Function ey4() As String
        Return NameOf(ey4)
    End Function

    Public Shared Function EZ() As String
        Return NameOf(EZ)
    End Function

    Public Shared Function Ez2() As String
        Return NameOf(Ez2)
    End Function

    Public Shared Function eZ3() As String
        Return NameOf(eZ3)
    End Function

    Public Shared Function ez4() As String
        Return NameOf(ez4)
    End Function

    Public Shared Function F() As String
        Return NameOf(F)
    End Function

    Public Shared Function f2() As String
        Return NameOf(f2)
    End Function

    Public Shared Function fa() As String
        Return NameOf(fa)
    End Function

    Public Shared Function FA2() As String
        Return NameOf(FA2)
    End Function

    Public Shared Function Fa3() As String
        Return NameOf(Fa3)
    End Function

    Public Shared Function fA4() As String
        Return NameOf(fA4)
    End Function

    Public Shared Function FallbackText() As String
        Return String.Empty
    End Function

    Public Shared Function FB() As String
        Return NameOf(FB)
    End Function

    Public Shared Function Fb2() As String
        Return NameOf(Fb2)
    End Function

    Public Shared Function fB3() As String
        Return NameOf(fB3)
    End Function

    Public Shared Function fb4() As String
        Return NameOf(fb4)
    End Function

    Public Shared Function fC() As String
        Return GetCachedString576()
    End Function

    Public Shared Function FC2() As String
        Return NameOf(FC2)
    End Function

    Public Shared Function Fc3() As String
        Return NameOf(Fc3)
    End Function

    Public Shared Function fc4() As String
        Return NameOf(fc4)
    End Function

    Public Shared Function FD() As String
        Return NameOf(FD)
    End Function

    Public Shared Function Fd2() As String
        Return NameOf(Fd2)
    End Function

    Public Shared Function fD3() As String
        Return NameOf(fD3)
    End Function

    Public Shared Function fd4() As String
        Return NameOf(fd4)
    End Function

    Public Shared Function FE() As String
        Return NameOf(FE)
    End Function

    Public Shared Function Fe2() As String
        Return NameOf(Fe2)
    End Function

    Public Shared Function fE3() As String
        Return NameOf(fE3)
    End Function

    Public Shared Function fe4() As String
        Return NameOf(fe4)
    End Function

    Public Shared Function FF() As String
        Return NameOf(FF)
    End Function

    Public Shared Function Ff2() As String
        Return NameOf(Ff2)
    End Function

    Public Shared Function fF3() As String
        Return NameOf(fF3)
    End Function

    Public Shared Function ff4() As String
        Return NameOf(ff4)
    End Function

    Public Shared Function fg() As String
        Return NameOf(fg)
    End Function

    Public Shared Function FG2() As String
        Return NameOf(FG2)
    End Function

    Public Shared Function Fg3() As String
        Return NameOf(Fg3)
    End Function

    Public Shared Function fG4() As String
        Return NameOf(fG4)
    End Function

    Public Shared Function FH() As String
        Return NameOf(FH)
    End Function

    Public Shared Function Fh2() As String
        Return NameOf(Fh2)
    End Function

    Public Shared Function fH3() As String
        Return NameOf(fH3)
    End Function

    Public Shared Function fh4() As String
        Return NameOf(fh4)
    End Function

    Public Shared Function fi() As String
        Return NameOf(fi)
    End Function

    Public Shared Function FI2() As String
        Return NameOf(FI2)
    End Function

    Public Shared Function Fi3() As String
        Return NameOf(Fi3)
    End Function

    Public Shared Function fI4() As String
        Return NameOf(fI4)
    End Function

    Public Shared Function FileFilterKey() As String
        Return NameOf(FileFilterKey) & "|*.txt"
    End Function

    Public Shared Function FileMenuText() As String
        Return NameOf(FileMenuText)
    End Function

    Public Shared Function FilePrefixText() As String
        Return NameOf(FilePrefixText)
    End Function

    Public Shared Function FilterOffKey() As String
        Return NameOf(FilterOffKey)
    End Function

    Public Shared Function FilterOnKey() As String
        Return NameOf(FilterOnKey)
    End Function

    Public Shared Function FinishSampleText() As String
        Return NameOf(FinishSampleText)
    End Function

    Public Shared Function FinishText() As String
        Return NameOf(FinishText)
    End Function

    Public Shared Function FinishTitle() As String
        Return NameOf(FinishTitle)
    End Function

    Public Shared Function FirstTipColumnName() As String
        Return ResultColumn1Name()
    End Function

    Public Shared Function FJ() As String
        Return NameOf(FJ)
    End Function

    Public Shared Function Fj2() As String
        Return NameOf(Fj2)
    End Function

    Public Shared Function fJ3() As String
        Return NameOf(fJ3)
    End Function

    Public Shared Function fj4() As String
        Return NameOf(fj4)
    End Function

    Public Shared Function FK() As String
        Return NameOf(FK)
    End Function

    Public Shared Function Fk2() As String
        Return NameOf(Fk2)
    End Function

    Public Shared Function fK3() As String
        Return NameOf(fK3)
    End Function

    Public Shared Function fk4() As String
        Return NameOf(fk4)
    End Function

    Public Shared Function FL() As String
        Return NameOf(FL)
    End Function

    Public Shared Function Fl2() As String
        Return NameOf(Fl2)
    End Function

    Public Shared Function fL3() As String
        Return NameOf(fL3)
    End Function

    Public Shared Function fl4() As String
        Return NameOf(fl4)
    End Function

    Public Shared Function FM() As String
        Return NameOf(FM)
    End Function

    Public Shared Function Fm2() As String
        Return NameOf(Fm2)
    End Function

    Public Shared Function fM3() As String
        Return NameOf(fM3)
    End Function

    Public Shared Function fm4() As String
        Return NameOf(fm4)
    End Function

    Public Shared Function FN() As String
        Return NameOf(FN)
    End Function

    Public Shared Function Fn2() As String
        Return NameOf(Fn2)
    End Function

    Public Shared Function fN3() As String
        Return NameOf(fN3)
    End Function

    Public Shared Function fn4() As String
        Return NameOf(fn4)
    End Function

    Public Shared Function FO() As String
        Return NameOf(FO)
    End Function

    Public Shared Function Fo2() As String
        Return NameOf(Fo2)
    End Function

    Public Shared Function fO3() As String
        Return NameOf(fO3)
    End Function

    Public Shared Function fo4() As String
        Return NameOf(fo4)
    End Function

    Public Shared Function FontFamilyName() As String
        Return NameOf(FontFamilyName)
    End Function

    Public Shared Function FontName() As String
        Return NameOf(FontName)
    End Function

    Public Shared Function FP() As String
        Return NameOf(FP)
    End Function

    Public Shared Function Fp2() As String
        Return NameOf(Fp2)
    End Function

    Public Shared Function fP3() As String
        Return NameOf(fP3)
    End Function

    Public Shared Function fp4() As String
        Return NameOf(fp4)
    End Function

    Public Shared Function FQ() As String
        Return NameOf(FQ)
    End Function

    Public Shared Function Fq2() As String
        Return NameOf(Fq2)
    End Function

    Public Shared Function fQ3() As String
        Return NameOf(fQ3)
    End Function

    Public Shared Function fq4() As String
        Return NameOf(fq4)
    End Function

    Public Shared Function FR() As String
        Return NameOf(FR)
    End Function

    Public Shared Function Fr2() As String
        Return NameOf(Fr2)
    End Function

    Public Shared Function fR3() As String
        Return NameOf(fR3)
    End Function

    Public Shared Function fr4() As String
        Return NameOf(fr4)
    End Function

    Public Shared Function FS() As String
        Return NameOf(FS)
    End Function

    Public Shared Function Fs2() As String
        Return NameOf(Fs2)
    End Function

    Public Shared Function fS3() As String
        Return NameOf(fS3)
    End Function

    Public Shared Function fs4() As String
        Return NameOf(fs4)
    End Function

    Public Shared Function FT() As String
        Return NameOf(FT)
    End Function

    Public Shared Function Ft2() As String
        Return NameOf(Ft2)
    End Function

    Public Shared Function fT3() As String
        Return NameOf(fT3)
    End Function

    Public Shared Function ft4() As String
        Return NameOf(ft4)
    End Function

    Public Shared Function Fu() As String
        Return NameOf(Fu)
    End Function

    Public Shared Function FU2() As String
        Return NameOf(FU2)
    End Function

    Public Shared Function fU3() As String
        Return NameOf(fU3)
    End Function

    Public Shared Function fu4() As String
        Return NameOf(fu4)
    End Function

    Public Shared Function FullScreen() As String
        Return NameOf(FullScreen)
    End Function

    Public Shared Function FV() As String
        Return NameOf(FV)
    End Function

    Public Shared Function Fv2() As String
        Return NameOf(Fv2)
    End Function

    Public Shared Function fV3() As String
        Return NameOf(fV3)
    End Function

    Public Shared Function fv4() As String
        Return NameOf(fv4)
    End Function

    Public Shared Function Fw() As String
        Return NameOf(Fw)
    End Function

    Public Shared Function FW2() As String
        Return NameOf(FW2)
    End Function

    Public Shared Function fW3() As String
        Return NameOf(fW3)
    End Function

    Public Shared Function fw4() As String
        Return NameOf(fw4)
    End Function

    Public Shared Function Fx() As String
        Return NameOf(Fx)
    End Function

    Public Shared Function FX2() As String
        Return NameOf(FX2)
    End Function

    Public Shared Function fX3() As String
        Return NameOf(fX3)
    End Function

    Public Shared Function fx4() As String
        Return NameOf(fx4)
    End Function

    Public Shared Function Fy() As String
        Return NameOf(Fy)
    End Function

    Public Shared Function FY2() As String
        Return NameOf(FY2)
    End Function

    Public Shared Function fY3() As String
        Return NameOf(fY3)
    End Function

    Public Shared Function fy4() As String
        Return NameOf(fy4)
    End Function

    Public Shared Function Fz() As String
        Return NameOf(Fz)
    End Function

    Public Shared Function FZ2() As String
        Return NameOf(FZ2)
    End Function

    Public Shared Function fZ3() As String
        Return NameOf(fZ3)
    End Function

    Public Shared Function fz4() As String
        Return NameOf(fz4)
    End Function

    Public Shared Function G() As String
        Return NameOf(G)
    End Function

    Public Shared Function g2() As String
        Return NameOf(g2)
    End Function

    Public Shared Function GA() As String
        Return NameOf(GA)
    End Function

    Public Shared Function Ga2() As String
        Return NameOf(Ga2)
    End Function

    Public Shared Function gA3() As String
        Return NameOf(gA3)
    End Function

    Public Shared Function ga4() As String
        Return NameOf(ga4)
    End Function

    Public Shared Function GB() As String
        Return NameOf(GB)
    End Function

    Public Shared Function Gb2() As String
        Return NameOf(Gb2)
    End Function

    Public Shared Function gB3() As String
        Return NameOf(gB3)
    End Function

    Public Shared Function gb4() As String
        Return NameOf(gb4)
    End Function

    Public Shared Function GC() As String
        Return NameOf(GC)
    End Function

    Public Shared Function Gc2() As String
        Return NameOf(Gc2)
    End Function

    Public Shared Function gC3() As String
        Return NameOf(gC3)
    End Function

    Public Shared Function gc4() As String
        Return NameOf(gc4)
    End Function

    Public Shared Function GD() As String
        Return NameOf(GD)
    End Function

    Public Shared Function Gd2() As String
        Return NameOf(Gd2)
    End Function

    Public Shared Function gD3() As String
        Return NameOf(gD3)
    End Function

    Public Shared Function gd4() As String
        Return NameOf(gd4)
    End Function

    Public Shared Function GE() As String
        Return NameOf(GE)
    End Function

    Public Shared Function Ge2() As String
        Return NameOf(Ge2)
    End Function

    Public Shared Function gE3() As String
        Return NameOf(gE3)
    End Function

    Public Shared Function ge4() As String
        Return NameOf(ge4)
    End Function

    Public Shared Function GetAboutText() As String
        Return NameOf(GetAboutText)
    End Function

    Public Shared Function GetAddCaptionText() As String
        Return NameOf(GetAddCaptionText)
    End Function

    Public Shared Function GetAddText() As String
        Return NameOf(GetAddText)
    End Function

    Public Shared Function GetAppTitle() As String
        Return NameOf(GetAppTitle)
    End Function

    Public Shared Function GetArtistLabel() As String
        Return NameOf(GetArtistLabel)
    End Function

    Public Shared Function GetBarsCaptionText() As String
        Return NameOf(GetBarsCaptionText)
    End Function

    Public Shared Function GetCalculationsCaptionText() As String
        Return NameOf(GetCalculationsCaptionText)
    End Function

    Public Shared Function GetCancelText() As String
        Return NameOf(GetCancelText)
    End Function

    Public Shared Function GetCloseButtonText() As String
        Return NameOf(GetCloseButtonText)
    End Function

    Public Shared Function GetCloseText() As String
        Return NameOf(GetCloseText)
    End Function

    Public Shared Function GetColorCaptionText() As String
        Return NameOf(GetColorCaptionText)
    End Function

    Public Shared Function GetColumnHeader1() As String
        Return NameOf(GetColumnHeader1)
    End Function

    Public Shared Function GetColumnHeader2() As String
        Return NameOf(GetColumnHeader2)
    End Function

    Public Shared Function GetColumnHeader3() As String
        Return NameOf(GetColumnHeader3)
    End Function

    Public Shared Function GetColumnHeader4() As String
        Return NameOf(GetColumnHeader4)
    End Function

    Public Shared Function GetColumnHeader5() As String
        Return NameOf(GetColumnHeader5)
    End Function

    Public Shared Function GetColumnHeader6() As String
        Return NameOf(GetColumnHeader6)
    End Function

    Public Shared Function GetColumnHeader7() As String
        Return NameOf(GetColumnHeader7)
    End Function

    Public Shared Function GetDateFormat() As String
        Return "yyyy-MM-dd"
    End Function

    Public Shared Function GetDefaultFileTitle() As String
        Return NameOf(GetDefaultFileTitle)
    End Function

    Public Shared Function GetDimensionCaptionText() As String
        Return NameOf(GetDimensionCaptionText)
    End Function

    Public Shared Function GetDontShowAgainText() As String
        Return NameOf(GetDontShowAgainText)
    End Function

    Public Shared Function GetEmptyString() As String
        Return String.Empty
    End Function

    Public Shared Function GetEmptyText() As String
        Return String.Empty
    End Function

    Public Shared Function GetEvaluationText() As String
        Return NameOf(GetEvaluationText)
    End Function

    Public Shared Function GetExcelButtonText() As String
        Return NameOf(GetExcelButtonText)
    End Function

    Public Shared Function GetExcelText() As String
        Return NameOf(GetExcelText)
    End Function

    Public Shared Function GetExportTitle() As String
        Return NameOf(GetExportTitle)
    End Function

    Public Shared Function GetFileDateFormat() As String
        Return "yyyyMMdd-HHmmss"
    End Function

    Public Shared Function GetFileText() As String
        Return NameOf(GetFileText)
    End Function

    Public Shared Function GetFontName() As String
        Return NameOf(GetFontName)
    End Function

    Public Shared Function GetInfoText() As String
        Return NameOf(GetInfoText)
    End Function

    Public Shared Function GetInputText() As String
        Return NameOf(GetInputText)
    End Function

    Public Shared Function GetInvalidNumbersMessage() As String
        Return NameOf(GetInvalidNumbersMessage)
    End Function

    Public Shared Function GetItemCountLabel() As String
        Return NameOf(GetItemCountLabel)
    End Function

    Public Shared Function GetItemCreateTitle() As String
        Return NameOf(GetItemCreateTitle)
    End Function

    Public Shared Function GetItemEditTitle() As String
        Return NameOf(GetItemEditTitle)
    End Function

    Public Shared Function GetKeyQueryText() As String
        Return NameOf(GetKeyQueryText)
    End Function

    Public Shared Function GetMoveDownText() As String
        Return NameOf(GetMoveDownText)
    End Function

    Public Shared Function GetMoveUpText() As String
        Return NameOf(GetMoveUpText)
    End Function

    Public Shared Function GetNameCaptionText() As String
        Return NameOf(GetNameCaptionText)
    End Function

    Public Shared Function GetNewIconName() As String
        Return GetCachedString3967()
    End Function

    Public Shared Function GetNewText() As String
        Return NameOf(GetNewText)
    End Function

    Public Shared Function GetNotesLabel() As String
        Return NameOf(GetNotesLabel)
    End Function

    Public Shared Function GetNumberLabel() As String
        Return NameOf(GetNumberLabel)
    End Function

    Public Shared Function GetOkText() As String
        Return NameOf(GetOkText)
    End Function

    Public Shared Function GetOpenText() As String
        Return NameOf(GetOpenText)
    End Function

    Public Shared Function GetOptimizeAI2Text() As String
        Return NameOf(GetOptimizeAI2Text)
    End Function

    Public Shared Function GetOptimizeButtonText() As String
        Return NameOf(GetOptimizeButtonText)
    End Function

    Public Shared Function GetOptimizeMaxText() As String
        Return NameOf(GetOptimizeMaxText)
    End Function

    Public Shared Function GetOptimizeStartText() As String
        Return NameOf(GetOptimizeStartText)
    End Function

    Public Shared Function GetOptimizeText() As String
        Return NameOf(GetOptimizeText)
    End Function

    Public Shared Function GetOptionButtonText() As String
        Return NameOf(GetOptionButtonText)
    End Function

    Public Shared Function GetOrderText() As String
        Return NameOf(GetOrderText)
    End Function

    Public Shared Function GetParametersText() As String
        Return NameOf(GetParametersText)
    End Function

    Public Shared Function GetPdfText() As String
        Return NameOf(GetPdfText)
    End Function

    Public Shared Function GetPlaylistCreateTitle() As String
        Return NameOf(GetPlaylistCreateTitle)
    End Function

    Public Shared Function GetPlaylistEditTitle() As String
        Return NameOf(GetPlaylistEditTitle)
    End Function

    Public Shared Function GetPreviewText() As String
        Return NameOf(GetPreviewText)
    End Function

    Public Shared Function GetPrintButtonText() As String
        Return NameOf(GetPrintButtonText)
    End Function

    Public Shared Function GetPrintText() As String
        Return NameOf(GetPrintText)
    End Function

    Public Shared Function GetQuantityCaptionText() As String
        Return NameOf(GetQuantityCaptionText)
    End Function

    Public Shared Function GetQuantityLabel() As String
        Return NameOf(GetQuantityLabel)
    End Function

    Public Shared Function GetRemoveText() As String
        Return NameOf(GetRemoveText)
    End Function

    Public Shared Function GetRequiredFieldsMessage() As String
        Return NameOf(GetRequiredFieldsMessage)
    End Function

    Public Shared Function GetResultText() As String
        Return NameOf(GetResultText)
    End Function

    Public Shared Function GetSaveAsText() As String
        Return NameOf(GetSaveAsText)
    End Function

    Public Shared Function GetSaveText() As String
        Return NameOf(GetSaveText)
    End Function

    Public Shared Function GetSelectAllText() As String
        Return NameOf(GetSelectAllText)
    End Function

    Public Shared Function GetSelectNoneText() As String
        Return NameOf(GetSelectNoneText)
    End Function

    Public Shared Function GetSeparator() As String
        Return NameOf(GetSeparator)
    End Function

    Public Shared Function GetSettingsText() As String
        Return NameOf(GetSettingsText)
    End Function

    Public Shared Function GetStateSeparator() As String
        Return "|"
    End Function

    Public Shared Function GetStatusText() As String
        Return NameOf(GetStatusText)
    End Function

    Public Shared Function GetText2403() As String
        Return NameOf(GetText2403)
    End Function

    Public Shared Function GetText2404() As String
        Return NameOf(GetText2404)
    End Function

    Public Shared Function GetText2405() As String
        Return NameOf(GetText2405)
    End Function

    Public Shared Function GetText2406() As String
        Return NameOf(GetText2406)
    End Function

    Public Shared Function GetText2407() As String
        Return NameOf(GetText2407)
    End Function

    Public Shared Function GetText2408() As String
        Return NameOf(GetText2408)
    End Function

    Public Shared Function GetText2409() As String
        Return NameOf(GetText2409)
    End Function

    Public Shared Function GetText2410() As String
        Return NameOf(GetText2410)
    End Function

    Public Shared Function GetText2411() As String
        Return NameOf(GetText2411)
    End Function

    Public Shared Function GetText2412() As String
        Return NameOf(GetText2412)
    End Function

    Public Shared Function GetText2413() As String
        Return NameOf(GetText2413)
    End Function

    Public Shared Function GetText2414() As String
        Return NameOf(GetText2414)
    End Function

    Public Shared Function GetText2415() As String
        Return NameOf(GetText2415)
    End Function

    Public Shared Function GetText2416() As String
        Return NameOf(GetText2416)
    End Function

    Public Shared Function GetText2417() As String
        Return NameOf(GetText2417)
    End Function

    Public Shared Function GetText2418() As String
        Return NameOf(GetText2418)
    End Function

    Public Shared Function GetText2419() As String
        Return NameOf(GetText2419)
    End Function

    Public Shared Function GetText2420() As String
        Return NameOf(GetText2420)
    End Function

    Public Shared Function GetText2421() As String
        Return NameOf(GetText2421)
    End Function

    Public Shared Function GetText2422() As String
        Return NameOf(GetText2422)
    End Function

    Public Shared Function GetText2423() As String
        Return NameOf(GetText2423)
    End Function

    Public Shared Function GetText2424() As String
        Return NameOf(GetText2424)
    End Function

    Public Shared Function GetText2425() As String
        Return NameOf(GetText2425)
    End Function

    Public Shared Function GetText2426() As String
        Return NameOf(GetText2426)
    End Function

    Public Shared Function GetText2427() As String
        Return NameOf(GetText2427)
    End Function

    Public Shared Function GetText2428() As String
        Return NameOf(GetText2428)
    End Function

    Public Shared Function GetText2429() As String
        Return NameOf(GetText2429)
    End Function

    Public Shared Function GetText2430() As String
        Return NameOf(GetText2430)
    End Function

    Public Shared Function GetText2431() As String
        Return NameOf(GetText2431)
    End Function

    Public Shared Function GetText2432() As String
        Return NameOf(GetText2432)
    End Function

    Public Shared Function GetText2433() As String
        Return NameOf(GetText2433)
    End Function

    Public Shared Function GetText2434() As String
        Return NameOf(GetText2434)
    End Function

    Public Shared Function GetText2435() As String
        Return NameOf(GetText2435)
    End Function

    Public Shared Function GetText2436() As String
        Return NameOf(GetText2436)
    End Function

    Public Shared Function GetText2437() As String
        Return NameOf(GetText2437)
    End Function

    Public Shared Function GetText2438() As String
        Return NameOf(GetText2438)
    End Function

    Public Shared Function GetText2439() As String
        Return NameOf(GetText2439)
    End Function

    Public Shared Function GetText2440() As String
        Return NameOf(GetText2440)
    End Function

    Public Shared Function GetText2441() As String
        Return NameOf(GetText2441)
    End Function

    Public Shared Function GetText2442() As String
        Return NameOf(GetText2442)
    End Function

    Public Shared Function GetText2443() As String
        Return NameOf(GetText2443)
    End Function

    Public Shared Function GetText2444() As String
        Return NameOf(GetText2444)
    End Function

    Public Shared Function GetText2445() As String
        Return NameOf(GetText2445)
    End Function

    Public Shared Function GetText2446() As String
        Return NameOf(GetText2446)
    End Function

    Public Shared Function GetText2447() As String
        Return NameOf(GetText2447)
    End Function

    Public Shared Function GetText2448() As String
        Return NameOf(GetText2448)
    End Function

    Public Shared Function GetText2449() As String
        Return NameOf(GetText2449)
    End Function

    Public Shared Function GetText2450() As String
        Return NameOf(GetText2450)
    End Function

    Public Shared Function GetText2451() As String
        Return NameOf(GetText2451)
    End Function

    Public Shared Function GetText2452() As String
        Return NameOf(GetText2452)
    End Function

    Public Shared Function GetText2453() As String
        Return NameOf(GetText2453)
    End Function

    Public Shared Function GetText2454() As String
        Return NameOf(GetText2454)
    End Function

    Public Shared Function GetText2455() As String
        Return NameOf(GetText2455)
    End Function

    Public Shared Function GetText2456() As String
        Return NameOf(GetText2456)
    End Function

    Public Shared Function GetText2457() As String
        Return NameOf(GetText2457)
    End Function

    Public Shared Function GetText2458() As String
        Return NameOf(GetText2458)
    End Function

    Public Shared Function GetText2459() As String
        Return NameOf(GetText2459)
    End Function

    Public Shared Function GetText2460() As String
        Return NameOf(GetText2460)
    End Function

    Public Shared Function GetText2461() As String
        Return NameOf(GetText2461)
    End Function

    Public Shared Function GetText2462() As String
        Return NameOf(GetText2462)
    End Function

    Public Shared Function GetText2463() As String
        Return NameOf(GetText2463)
    End Function

    Public Shared Function GetText2464() As String
        Return NameOf(GetText2464)
    End Function

    Public Shared Function GetText2465() As String
        Return NameOf(GetText2465)
    End Function

    Public Shared Function GetText2466() As String
        Return NameOf(GetText2466)
    End Function

    Public Shared Function GetText2467() As String
        Return NameOf(GetText2467)
    End Function

    Public Shared Function GetText2468() As String
        Return NameOf(GetText2468)
    End Function

    Public Shared Function GetText2469() As String
        Return NameOf(GetText2469)
    End Function

    Public Shared Function GetText2470() As String
        Return NameOf(GetText2470)
    End Function

    Public Shared Function GetText2471() As String
        Return NameOf(GetText2471)
    End Function

    Public Shared Function GetText2472() As String
        Return NameOf(GetText2472)
    End Function

    Public Shared Function GetText2473() As String
        Return NameOf(GetText2473)
    End Function

    Public Shared Function GetText2474() As String
        Return NameOf(GetText2474)
    End Function

    Public Shared Function GetText2475() As String
        Return NameOf(GetText2475)
    End Function

    Public Shared Function GetText2476() As String
        Return NameOf(GetText2476)
    End Function

    Public Shared Function GetText2477() As String
        Return NameOf(GetText2477)
    End Function

    Public Shared Function GetText2478() As String
        Return NameOf(GetText2478)
    End Function

    Public Shared Function GetText2479() As String
        Return NameOf(GetText2479)
    End Function

    Public Shared Function GetText2480() As String
        Return NameOf(GetText2480)
    End Function

    Public Shared Function GetText2481() As String
        Return NameOf(GetText2481)
    End Function

    Public Shared Function GetText2482() As String
        Return NameOf(GetText2482)
    End Function

    Public Shared Function GetText2483() As String
        Return NameOf(GetText2483)
    End Function

    Public Shared Function GetText2484() As String
        Return NameOf(GetText2484)
    End Function

    Public Shared Function GetText2485() As String
        Return NameOf(GetText2485)
    End Function

    Public Shared Function GetText2486() As String
        Return NameOf(GetText2486)
    End Function

    Public Shared Function GetText2487() As String
        Return NameOf(GetText2487)
    End Function

    Public Shared Function GetText2488() As String
        Return NameOf(GetText2488)
    End Function

    Public Shared Function GetText2489() As String
        Return NameOf(GetText2489)
    End Function

    Public Shared Function GetText2490() As String
        Return NameOf(GetText2490)
    End Function

    Public Shared Function GetText2491() As String
        Return NameOf(GetText2491)
    End Function

    Public Shared Function GetText2492() As String
        Return NameOf(GetText2492)
    End Function

    Public Shared Function GetText2493() As String
        Return NameOf(GetText2493)
    End Function

    Public Shared Function GetText2494() As String
        Return NameOf(GetText2494)
    End Function

    Public Shared Function GetText2495() As String
        Return NameOf(GetText2495)
    End Function

    Public Shared Function GetText2496() As String
        Return NameOf(GetText2496)
    End Function

    Public Shared Function GetText2497() As String
        Return NameOf(GetText2497)
    End Function

    Public Shared Function GetText2498() As String
        Return NameOf(GetText2498)
    End Function

    Public Shared Function GetText2499() As String
        Return NameOf(GetText2499)
    End Function

    Public Shared Function GetText2500() As String
        Return NameOf(GetText2500)
    End Function

    Public Shared Function GetText2501() As String
        Return NameOf(GetText2501)
    End Function

    Public Shared Function GetText2502() As String
        Return NameOf(GetText2502)
    End Function

    Public Shared Function GetText2503() As String
        Return NameOf(GetText2503)
    End Function

    Public Shared Function GetText2504() As String
        Return NameOf(GetText2504)
    End Function

    Public Shared Function GetText2505() As String
        Return NameOf(GetText2505)
    End Function

    Public Shared Function GetText2506() As String
        Return NameOf(GetText2506)
    End Function

    Public Shared Function GetText2507() As String
        Return NameOf(GetText2507)
    End Function

    Public Shared Function GetText2508() As String
        Return NameOf(GetText2508)
    End Function

    Public Shared Function GetText2509() As String
        Return NameOf(GetText2509)
    End Function

    Public Shared Function GetText2510() As String
        Return NameOf(GetText2510)
    End Function

    Public Shared Function GetText2511() As String
        Return NameOf(GetText2511)
    End Function

    Public Shared Function GetText2512() As String
        Return NameOf(GetText2512)
    End Function

    Public Shared Function GetText2513() As String
        Return NameOf(GetText2513)
    End Function

    Public Shared Function GetText2514() As String
        Return NameOf(GetText2514)
    End Function

    Public Shared Function GetText2515() As String
        Return NameOf(GetText2515)
    End Function

    Public Shared Function GetText2516() As String
        Return NameOf(GetText2516)
    End Function

    Public Shared Function GetText2517() As String
        Return NameOf(GetText2517)
    End Function

    Public Shared Function GetText2518() As String
        Return NameOf(GetText2518)
    End Function

    Public Shared Function GetText2519() As String
        Return NameOf(GetText2519)
    End Function

    Public Shared Function GetText2520() As String
        Return NameOf(GetText2520)
    End Function

    Public Shared Function GetText2521() As String
        Return NameOf(GetText2521)
    End Function

    Public Shared Function GetText2522() As String
        Return NameOf(GetText2522)
    End Function

    Public Shared Function GetText2523() As String
        Return NameOf(GetText2523)
    End Function

    Public Shared Function GetText2524() As String
        Return NameOf(GetText2524)
    End Function

    Public Shared Function GetText2525() As String
        Return NameOf(GetText2525)
    End Function

    Public Shared Function GetText2526() As String
        Return NameOf(GetText2526)
    End Function

    Public Shared Function GetText2527() As String
        Return NameOf(GetText2527)
    End Function

    Public Shared Function GetText2528() As String
        Return NameOf(GetText2528)
    End Function

    Public Shared Function GetText2529() As String
        Return NameOf(GetText2529)
    End Function

    Public Shared Function GetText2530() As String
        Return NameOf(GetText2530)
    End Function

    Public Shared Function GetText2531() As String
        Return NameOf(GetText2531)
    End Function

    Public Shared Function GetText2532() As String
        Return NameOf(GetText2532)
    End Function

    Public Shared Function GetText2533() As String
        Return NameOf(GetText2533)
    End Function

    Public Shared Function GetText2534() As String
        Return NameOf(GetText2534)
    End Function

    Public Shared Function GetText2535() As String
        Return NameOf(GetText2535)
    End Function

    Public Shared Function GetText2536() As String
        Return NameOf(GetText2536)
    End Function

    Public Shared Function GetText2537() As String
        Return NameOf(GetText2537)
    End Function

    Public Shared Function GetText2538() As String
        Return NameOf(GetText2538)
    End Function

    Public Shared Function GetText2539() As String
        Return NameOf(GetText2539)
    End Function

    Public Shared Function GetText2540() As String
        Return NameOf(GetText2540)
    End Function

    Public Shared Function GetText2541() As String
        Return NameOf(GetText2541)
    End Function

    Public Shared Function GetText2542() As String
        Return NameOf(GetText2542)
    End Function

    Public Shared Function GetText2543() As String
        Return NameOf(GetText2543)
    End Function

    Public Shared Function GetText2544() As String
        Return NameOf(GetText2544)
    End Function

    Public Shared Function GetText2545() As String
        Return NameOf(GetText2545)
    End Function

    Public Shared Function GetText2546() As String
        Return NameOf(GetText2546)
    End Function

    Public Shared Function GetText2547() As String
        Return NameOf(GetText2547)
    End Function

    Public Shared Function GetText2548() As String
        Return NameOf(GetText2548)
    End Function

    Public Shared Function GetText2549() As String
        Return NameOf(GetText2549)
    End Function

    Public Shared Function GetText2550() As String
        Return NameOf(GetText2550)
    End Function

    Public Shared Function GetText2551() As String
        Return NameOf(GetText2551)
    End Function

    Public Shared Function GetText2552() As String
        Return NameOf(GetText2552)
    End Function

    Public Shared Function GetText2553() As String
        Return NameOf(GetText2553)
    End Function

    Public Shared Function GetText2554() As String
        Return NameOf(GetText2554)
    End Function

    Public Shared Function GetText2555() As String
        Return NameOf(GetText2555)
    End Function

    Public Shared Function GetText2556() As String
        Return NameOf(GetText2556)
    End Function

    Public Shared Function GetText2557() As String
        Return NameOf(GetText2557)
    End Function

    Public Shared Function GetText2558() As String
        Return NameOf(GetText2558)
    End Function

    Public Shared Function GetText2559() As String
        Return NameOf(GetText2559)
    End Function

    Public Shared Function GetText2560() As String
        Return NameOf(GetText2560)
    End Function

    Public Shared Function GetText2561() As String
        Return NameOf(GetText2561)
    End Function

    Public Shared Function GetText2562() As String
        Return NameOf(GetText2562)
    End Function

    Public Shared Function GetText2563() As String
        Return NameOf(GetText2563)
    End Function

    Public Shared Function GetText2564() As String
        Return NameOf(GetText2564)
    End Function

    Public Shared Function GetText2565() As String
        Return NameOf(GetText2565)
    End Function

    Public Shared Function GetText2566() As String
        Return NameOf(GetText2566)
    End Function

    Public Shared Function GetText2567() As String
        Return NameOf(GetText2567)
    End Function

    Public Shared Function GetText2568() As String
        Return NameOf(GetText2568)
    End Function

    Public Shared Function GetText2569() As String
        Return NameOf(GetText2569)
    End Function

    Public Shared Function GetText2570() As String
        Return NameOf(GetText2570)
    End Function

    Public Shared Function GetText2571() As String
        Return NameOf(GetText2571)
    End Function

    Public Shared Function GetText2572() As String
        Return NameOf(GetText2572)
    End Function

    Public Shared Function GetText2573() As String
        Return NameOf(GetText2573)
    End Function

    Public Shared Function GetText2574() As String
        Return NameOf(GetText2574)
    End Function

    Public Shared Function GetText2575() As String
        Return NameOf(GetText2575)
    End Function

    Public Shared Function GetText2576() As String
        Return NameOf(GetText2576)
    End Function

    Public Shared Function GetText2577() As String
        Return NameOf(GetText2577)
    End Function

    Public Shared Function GetText2578() As String
        Return NameOf(GetText2578)
    End Function

    Public Shared Function GetText2579() As String
        Return NameOf(GetText2579)
    End Function

    Public Shared Function GetText2580() As String
        Return NameOf(GetText2580)
    End Function

    Public Shared Function GetText2581() As String
        Return NameOf(GetText2581)
    End Function

    Public Shared Function GetText2582() As String
        Return NameOf(GetText2582)
    End Function

    Public Shared Function GetText2583() As String
        Return NameOf(GetText2583)
    End Function

    Public Shared Function GetText2584() As String
        Return NameOf(GetText2584)
    End Function

    Public Shared Function GetText2585() As String
        Return NameOf(GetText2585)
    End Function

    Public Shared Function GetText2586() As String
        Return NameOf(GetText2586)
    End Function

    Public Shared Function GetText2587() As String
        Return NameOf(GetText2587)
    End Function

    Public Shared Function GetText2588() As String
        Return NameOf(GetText2588)
    End Function

    Public Shared Function GetText2589() As String
        Return NameOf(GetText2589)
    End Function

    Public Shared Function GetText2590() As String
        Return NameOf(GetText2590)
    End Function

    Public Shared Function GetText2591() As String
        Return NameOf(GetText2591)
    End Function

    Public Shared Function GetText2592() As String
        Return NameOf(GetText2592)
    End Function

    Public Shared Function GetText2593() As String
        Return NameOf(GetText2593)
    End Function

    Public Shared Function GetText2594() As String
        Return NameOf(GetText2594)
    End Function

    Public Shared Function GetText2595() As String
        Return NameOf(GetText2595)
    End Function

    Public Shared Function GetText2596() As String
        Return NameOf(GetText2596)
    End Function

    Public Shared Function GetText2597() As String
        Return NameOf(GetText2597)
    End Function

    Public Shared Function GetText2598() As String
        Return NameOf(GetText2598)
    End Function

    Public Shared Function GetText2599() As String
        Return NameOf(GetText2599)
    End Function

    Public Shared Function GetText2600() As String
        Return NameOf(GetText2600)
    End Function

    Public Shared Function GetText2601() As String
        Return NameOf(GetText2601)
    End Function

    Public Shared Function GetText2602() As String
        Return NameOf(GetText2602)
    End Function

    Public Shared Function GetText2603() As String
        Return NameOf(GetText2603)
    End Function

    Public Shared Function GetText2604() As String
        Return NameOf(GetText2604)
    End Function

    Public Shared Function GetText2605() As String
        Return NameOf(GetText2605)
    End Function

    Public Shared Function GetText2606() As String
        Return NameOf(GetText2606)
    End Function

    Public Shared Function GetText2607() As String
        Return NameOf(GetText2607)
    End Function

    Public Shared Function GetText2608() As String
        Return NameOf(GetText2608)
    End Function

    Public Shared Function GetText2609() As String
        Return NameOf(GetText2609)
    End Function

    Public Shared Function GetText2610() As String
        Return NameOf(GetText2610)
    End Function

    Public Shared Function GetText2611() As String
        Return NameOf(GetText2611)
    End Function

    Public Shared Function GetText2612() As String
        Return NameOf(GetText2612)
    End Function

    Public Shared Function GetText2613() As String
        Return NameOf(GetText2613)
    End Function

    Public Shared Function GetText2614() As String
        Return NameOf(GetText2614)
    End Function

    Public Shared Function GetText2615() As String
        Return NameOf(GetText2615)
    End Function

    Public Shared Function GetText2616() As String
        Return NameOf(GetText2616)
    End Function

    Public Shared Function GetText2617() As String
        Return NameOf(GetText2617)
    End Function

    Public Shared Function GetText2618() As String
        Return NameOf(GetText2618)
    End Function

    Public Shared Function GetText2619() As String
        Return NameOf(GetText2619)
    End Function

    Public Shared Function GetText2620() As String
        Return NameOf(GetText2620)
    End Function

    Public Shared Function GetText2621() As String
        Return NameOf(GetText2621)
    End Function

    Public Shared Function GetText2622() As String
        Return NameOf(GetText2622)
    End Function

    Public Shared Function GetText2623() As String
        Return NameOf(GetText2623)
    End Function

    Public Shared Function GetText2624() As String
        Return NameOf(GetText2624)
    End Function

    Public Shared Function GetText2625() As String
        Return NameOf(GetText2625)
    End Function

    Public Shared Function GetText2626() As String
        Return NameOf(GetText2626)
    End Function

    Public Shared Function GetText2627() As String
        Return NameOf(GetText2627)
    End Function

    Public Shared Function GetText2628() As String
        Return NameOf(GetText2628)
    End Function

    Public Shared Function GetText2629() As String
        Return NameOf(GetText2629)
    End Function

    Public Shared Function GetText2630() As String
        Return NameOf(GetText2630)
    End Function

    Public Shared Function GetText2631() As String
        Return NameOf(GetText2631)
    End Function

    Public Shared Function GetText2632() As String
        Return NameOf(GetText2632)
    End Function

    Public Shared Function GetText2633() As String
        Return NameOf(GetText2633)
    End Function

    Public Shared Function GetText2634() As String
        Return NameOf(GetText2634)
    End Function

    Public Shared Function GetText2635() As String
        Return NameOf(GetText2635)
    End Function

    Public Shared Function GetText2636() As String
        Return NameOf(GetText2636)
    End Function

    Public Shared Function GetText2637() As String
        Return NameOf(GetText2637)
    End Function

    Public Shared Function GetText2638() As String
        Return NameOf(GetText2638)
    End Function

    Public Shared Function GetText2639() As String
        Return NameOf(GetText2639)
    End Function

    Public Shared Function GetText2640() As String
        Return NameOf(GetText2640)
    End Function

    Public Shared Function GetText2641() As String
        Return NameOf(GetText2641)
    End Function

    Public Shared Function GetText2642() As String
        Return NameOf(GetText2642)
    End Function

    Public Shared Function GetText2643() As String
        Return NameOf(GetText2643)
    End Function

    Public Shared Function GetText2644() As String
        Return NameOf(GetText2644)
    End Function

    Public Shared Function GetText2645() As String
        Return NameOf(GetText2645)
    End Function

    Public Shared Function GetText2646() As String
        Return NameOf(GetText2646)
    End Function

    Public Shared Function GetText2647() As String
        Return NameOf(GetText2647)
    End Function

    Public Shared Function GetText2648() As String
        Return NameOf(GetText2648)
    End Function

    Public Shared Function GetText2649() As String
        Return NameOf(GetText2649)
    End Function

    Public Shared Function GetText2650() As String
        Return NameOf(GetText2650)
    End Function

    Public Shared Function GetText2651() As String
        Return NameOf(GetText2651)
    End Function

    Public Shared Function GetText2652() As String
        Return NameOf(GetText2652)
    End Function

    Public Shared Function GetText2653() As String
        Return NameOf(GetText2653)
    End Function

    Public Shared Function GetText2654() As String
        Return NameOf(GetText2654)
    End Function

    Public Shared Function GetText2655() As String
        Return NameOf(GetText2655)
    End Function

    Public Shared Function GetText2656() As String
        Return NameOf(GetText2656)
    End Function

    Public Shared Function GetText2657() As String
        Return NameOf(GetText2657)
    End Function

    Public Shared Function GetText2658() As String
        Return NameOf(GetText2658)
    End Function

    Public Shared Function GetText2659() As String
        Return NameOf(GetText2659)
    End Function

    Public Shared Function GetText2660() As String
        Return NameOf(GetText2660)
    End Function

    Public Shared Function GetText2661() As String
        Return NameOf(GetText2661)
    End Function

    Public Shared Function GetText2662() As String
        Return NameOf(GetText2662)
    End Function

    Public Shared Function GetText2663() As String
        Return NameOf(GetText2663)
    End Function

    Public Shared Function GetText2664() As String
        Return NameOf(GetText2664)
    End Function

    Public Shared Function GetText2665() As String
        Return NameOf(GetText2665)
    End Function

    Public Shared Function GetText2666() As String
        Return NameOf(GetText2666)
    End Function

    Public Shared Function GetText2667() As String
        Return NameOf(GetText2667)
    End Function

    Public Shared Function GetText2668() As String
        Return NameOf(GetText2668)
    End Function

    Public Shared Function GetText2669() As String
        Return NameOf(GetText2669)
    End Function

    Public Shared Function GetText2670() As String
        Return NameOf(GetText2670)
    End Function

    Public Shared Function GetText2671() As String
        Return NameOf(GetText2671)
    End Function

    Public Shared Function GetText2672() As String
        Return NameOf(GetText2672)
    End Function

    Public Shared Function GetText2673() As String
        Return NameOf(GetText2673)
    End Function

    Public Shared Function GetText2674() As String
        Return NameOf(GetText2674)
    End Function

    Public Shared Function GetText2675() As String
        Return NameOf(GetText2675)
    End Function

    Public Shared Function GetText2676() As String
        Return NameOf(GetText2676)
    End Function

    Public Shared Function GetText2677() As String
        Return NameOf(GetText2677)
    End Function

    Public Shared Function GetText2678() As String
        Return NameOf(GetText2678)
    End Function

    Public Shared Function GetText2679() As String
        Return NameOf(GetText2679)
    End Function

    Public Shared Function GetText2680() As String
        Return NameOf(GetText2680)
    End Function

    Public Shared Function GetText2681() As String
        Return NameOf(GetText2681)
    End Function

    Public Shared Function GetText2682() As String
        Return NameOf(GetText2682)
    End Function

    Public Shared Function GetText2683() As String
        Return NameOf(GetText2683)
    End Function

    Public Shared Function GetText2684() As String
        Return NameOf(GetText2684)
    End Function

    Public Shared Function GetText2685() As String
        Return NameOf(GetText2685)
    End Function

    Public Shared Function GetText2686() As String
        Return NameOf(GetText2686)
    End Function

    Public Shared Function GetText2687() As String
        Return NameOf(GetText2687)
    End Function

    Public Shared Function GetText2688() As String
        Return NameOf(GetText2688)
    End Function

    Public Shared Function GetText2689() As String
        Return NameOf(GetText2689)
    End Function

    Public Shared Function GetText2690() As String
        Return NameOf(GetText2690)
    End Function

    Public Shared Function GetText2691() As String
        Return NameOf(GetText2691)
    End Function

    Public Shared Function GetText2692() As String
        Return NameOf(GetText2692)
    End Function

    Public Shared Function GetText2693() As String
        Return NameOf(GetText2693)
    End Function

    Public Shared Function GetText2694() As String
        Return NameOf(GetText2694)
    End Function

    Public Shared Function GetText2695() As String
        Return NameOf(GetText2695)
    End Function

    Public Shared Function GetText2696() As String
        Return NameOf(GetText2696)
    End Function

    Public Shared Function GetText2697() As String
        Return NameOf(GetText2697)
    End Function

    Public Shared Function GetText2698() As String
        Return NameOf(GetText2698)
    End Function

    Public Shared Function GetText2699() As String
        Return NameOf(GetText2699)
    End Function

    Public Shared Function GetText2700() As String
        Return NameOf(GetText2700)
    End Function

    Public Shared Function GetText2701() As String
        Return NameOf(GetText2701)
    End Function

    Public Shared Function GetText2702() As String
        Return NameOf(GetText2702)
    End Function

    Public Shared Function GetText2703() As String
        Return NameOf(GetText2703)
    End Function

    Public Shared Function GetText2704() As String
        Return NameOf(GetText2704)
    End Function

    Public Shared Function GetText2705() As String
        Return NameOf(GetText2705)
    End Function

    Public Shared Function GetText2706() As String
        Return NameOf(GetText2706)
    End Function

    Public Shared Function GetText2707() As String
        Return NameOf(GetText2707)
    End Function

    Public Shared Function GetText2708() As String
        Return NameOf(GetText2708)
    End Function

    Public Shared Function GetText2709() As String
        Return NameOf(GetText2709)
    End Function

    Public Shared Function GetText2710() As String
        Return NameOf(GetText2710)
    End Function

    Public Shared Function GetText2711() As String
        Return NameOf(GetText2711)
    End Function

    Public Shared Function GetText2712() As String
        Return NameOf(GetText2712)
    End Function

    Public Shared Function GetText2713() As String
        Return NameOf(GetText2713)
    End Function

    Public Shared Function GetText2714() As String
        Return NameOf(GetText2714)
    End Function

    Public Shared Function GetText2715() As String
        Return NameOf(GetText2715)
    End Function

    Public Shared Function GetText2716() As String
        Return NameOf(GetText2716)
    End Function

    Public Shared Function GetText2717() As String
        Return NameOf(GetText2717)
    End Function

    Public Shared Function GetText2718() As String
        Return NameOf(GetText2718)
    End Function

    Public Shared Function GetText2719() As String
        Return NameOf(GetText2719)
    End Function

    Public Shared Function GetText2720() As String
        Return NameOf(GetText2720)
    End Function

    Public Shared Function GetText2721() As String
        Return NameOf(GetText2721)
    End Function

    Public Shared Function GetText2722() As String
        Return NameOf(GetText2722)
    End Function

    Public Shared Function GetText2723() As String
        Return NameOf(GetText2723)
    End Function

    Public Shared Function GetText2724() As String
        Return NameOf(GetText2724)
    End Function

    Public Shared Function GetText2725() As String
        Return NameOf(GetText2725)
    End Function

    Public Shared Function GetText2726() As String
        Return NameOf(GetText2726)
    End Function

    Public Shared Function GetText2727() As String
        Return NameOf(GetText2727)
    End Function

    Public Shared Function GetText2728() As String
        Return NameOf(GetText2728)
    End Function

    Public Shared Function GetText2729() As String
        Return NameOf(GetText2729)
    End Function

    Public Shared Function GetText2730() As String
        Return NameOf(GetText2730)
    End Function

    Public Shared Function GetText2731() As String
        Return NameOf(GetText2731)
    End Function

    Public Shared Function GetText2732() As String
        Return NameOf(GetText2732)
    End Function

    Public Shared Function GetText2733() As String
        Return NameOf(GetText2733)
    End Function

    Public Shared Function GetText2734() As String
        Return NameOf(GetText2734)
    End Function

    Public Shared Function GetText2735() As String
        Return NameOf(GetText2735)
    End Function

    Public Shared Function GetText2736() As String
        Return NameOf(GetText2736)
    End Function

    Public Shared Function GetTitleLabel() As String
        Return NameOf(GetTitleLabel)
    End Function

    Public Shared Function GetTitleSeparator() As String
        Return NameOf(GetTitleSeparator)
    End Function

    Public Shared Function GetValidationTitle() As String
        Return NameOf(GetValidationTitle)
    End Function

    Public Shared Function GetVersionTitleFormat() As String
        Return NameOf(GetVersionTitleFormat) & " {0}"
    End Function

    Public Shared Function GetWasteCaptionText() As String
        Return NameOf(GetWasteCaptionText)
    End Function

    Public Shared Function GetWasteCountCaptionText() As String
        Return NameOf(GetWasteCountCaptionText)
    End Function

    Public Shared Function GetYieldCaptionText() As String
        Return NameOf(GetYieldCaptionText)
    End Function

    Public Shared Function GF() As String
        Return NameOf(GF)
    End Function

    Public Shared Function Gf2() As String
        Return NameOf(Gf2)
    End Function

    Public Shared Function gF3() As String
        Return NameOf(gF3)
    End Function

    Public Shared Function gf4() As String
        Return NameOf(gf4)
    End Function

    Public Shared Function GG() As String
        Return NameOf(GG)
    End Function

    Public Shared Function Gg2() As String
        Return NameOf(Gg2)
    End Function

    Public Shared Function gG3() As String
        Return NameOf(gG3)
    End Function

    Public Shared Function gg4() As String
        Return NameOf(gg4)
    End Function

    Public Shared Function GH() As String
        Return NameOf(GH)
    End Function

    Public Shared Function Gh2() As String
        Return NameOf(Gh2)
    End Function

    Public Shared Function gH3() As String
        Return NameOf(gH3)
    End Function

    Public Shared Function gh4() As String
        Return NameOf(gh4)
    End Function

    Public Shared Function GI() As String
        Return NameOf(GI)
    End Function

    Public Shared Function Gi2() As String
        Return NameOf(Gi2)
    End Function

    Public Shared Function gI3() As String
        Return NameOf(gI3)
    End Function

    Public Shared Function gi4() As String
        Return NameOf(gi4)
    End Function

    Public Shared Function GJ() As String
        Return NameOf(GJ)
    End Function

    Public Shared Function Gj2() As String
        Return NameOf(Gj2)
    End Function

    Public Shared Function gJ3() As String
        Return NameOf(gJ3)
    End Function

    Public Shared Function gj4() As String
        Return NameOf(gj4)
    End Function

    Public Shared Function GK() As String
        Return NameOf(GK)
    End Function

    Public Shared Function Gk2() As String
        Return NameOf(Gk2)
    End Function

    Public Shared Function gK3() As String
        Return NameOf(gK3)
    End Function

    Public Shared Function gk4() As String
        Return NameOf(gk4)
    End Function

    Public Shared Function GL() As String
        Return NameOf(GL)
    End Function

    Public Shared Function Gl2() As String
        Return NameOf(Gl2)
    End Function

    Public Shared Function gL3() As String
        Return NameOf(gL3)
    End Function

    Public Shared Function gl4() As String
        Return NameOf(gl4)
    End Function

    Public Shared Function GM() As String
        Return NameOf(GM)
    End Function

    Public Shared Function Gm2() As String
        Return NameOf(Gm2)
    End Function

    Public Shared Function gM3() As String
        Return NameOf(gM3)
    End Function

    Public Shared Function gm4() As String
        Return NameOf(gm4)
    End Function

    Public Shared Function GN() As String
        Return NameOf(GN)
    End Function

    Public Shared Function Gn2() As String
        Return NameOf(Gn2)
    End Function

    Public Shared Function gN3() As String
        Return NameOf(gN3)
    End Function

    Public Shared Function gn4() As String
        Return NameOf(gn4)
    End Function

    Public Shared Function GO() As String
        Return NameOf(GO)
    End Function

    Public Shared Function Go2() As String
        Return NameOf(Go2)
    End Function

    Public Shared Function gO3() As String
        Return NameOf(gO3)
    End Function

    Public Shared Function go4() As String
        Return NameOf(go4)
    End Function

    Public Shared Function GP() As String
        Return NameOf(GP)
    End Function

    Public Shared Function Gp2() As String
        Return NameOf(Gp2)
    End Function

    Public Shared Function gP3() As String
        Return NameOf(gP3)
    End Function

    Public Shared Function gp4() As String
        Return NameOf(gp4)
    End Function

    Public Shared Function GQ() As String
        Return NameOf(GQ)
    End Function

    Public Shared Function Gq2() As String
        Return NameOf(Gq2)
    End Function

    Public Shared Function GR() As String
        Return NameOf(GR)
    End Function

    Public Shared Function Gr2() As String
        Return NameOf(Gr2)
    End Function

    Public Shared Function GS() As String
        Return NameOf(GS)
    End Function

    Public Shared Function Gs2() As String
        Return NameOf(Gs2)
    End Function

    Public Shared Function GT() As String
        Return NameOf(GT)
    End Function

    Public Shared Function Gt2() As String
        Return NameOf(Gt2)
    End Function

    Public Shared Function GU() As String
        Return NameOf(GU)
    End Function

    Public Shared Function Gu2() As String
        Return NameOf(Gu2)
    End Function

    Public Shared Function GuidFormat() As String
        Return "N"
    End Function

    Public Shared Function GV() As String
        Return NameOf(GV)
    End Function

    Public Shared Function Gv2() As String
        Return NameOf(Gv2)
    End Function

    Public Shared Function GW() As String
        Return NameOf(GW)
    End Function

    Public Shared Function Gw2() As String
        Return NameOf(Gw2)
    End Function

    Public Shared Function GX() As String
        Return NameOf(GX)
    End Function

    Public Shared Function Gx2() As String
        Return NameOf(Gx2)
    End Function

    Public Shared Function GY() As String
        Return NameOf(GY)
    End Function

    Public Shared Function Gy2() As String
        Return NameOf(Gy2)
    End Function

    Public Shared Function GZ() As String
        Return NameOf(GZ)
    End Function

    Public Shared Function Gz2() As String
        Return NameOf(Gz2)
    End Function

    Public Shared Function H() As String
        Return NameOf(H)
    End Function

    Public Shared Function h2() As String
        Return NameOf(h2)
    End Function

    Public Shared Function HalfLengthTitle() As String
        Return NameOf(HalfLengthTitle)
    End Function

    Public Shared Function HalfScreen() As String
        Return NameOf(HalfScreen)
    End Function

    Public Shared Function HelpMenuText() As String
        Return NameOf(HelpMenuText)
    End Function

    Public Shared Function HideWebLinks() As String
        Return NameOf(HideWebLinks)
    End Function

    Public Shared Function I() As String
        Return NameOf(I)
    End Function

    Public Shared Function i2() As String
        Return NameOf(i2)
    End Function

    Public Shared Function InfoTitleKey() As String
        Return NameOf(InfoTitleKey)
    End Function

    Public Shared Function InputCaption() As String
        Return NameOf(InputCaption)
    End Function

    Public Shared Function InputGroupTitle() As String
        Return NameOf(InputGroupTitle)
    End Function

    Public Shared Function InvalidFileMessage() As String
        Return NameOf(InvalidFileMessage)
    End Function

    Public Shared Function InvalidLengthMessage() As String
        Return NameOf(InvalidLengthMessage)
    End Function

    Public Shared Function InvalidQuantityMessage() As String
        Return NameOf(InvalidQuantityMessage) & " {0}"
    End Function

    Public Shared Function Jersey() As String
        Return NameOf(Jersey)
    End Function

    Public Shared Function k() As String
        Return NameOf(k)
    End Function

    Public Shared Function K2() As String
        Return NameOf(K2)
    End Function

    Public Shared Function L() As String
        Return NameOf(L)
    End Function

    Public Shared Function l2() As String
        Return NameOf(l2)
    End Function

    Public Shared Function LabelColumnText() As String
        Return NameOf(LabelColumnText)
    End Function

    Public Shared Function LanguageKey1() As String
        Return CachedString65()
    End Function

    Public Shared Function LanguageKey2() As String
        Return CachedString66()
    End Function

    Public Shared Function LanguageKey3() As String
        Return CachedString67()
    End Function

    Public Shared Function LanguageKey4() As String
        Return CachedString68()
    End Function

    Public Shared Function LanguageKey5() As String
        Return CachedString69()
    End Function

    Public Shared Function LanguageKey6() As String
        Return CachedString70()
    End Function

    Public Shared Function LanguageKey7() As String
        Return CachedString71()
    End Function

    Public Shared Function LanguageText() As String
        Return NameOf(LanguageText)
    End Function

    Public Shared Function LeftClickHint() As String
        Return NameOf(LeftClickHint)
    End Function

    Public Shared Function LengthColumnName() As String
        Return GetCachedString287()
    End Function

    Public Shared Function LengthTooLargeMessage() As String
        Return NameOf(LengthTooLargeMessage)
    End Function

    Public Shared Function LibraryFolderName() As String
        Return NameOf(LibraryFolderName)
    End Function

    Public Shared Function LicensedToText() As String
        Return NameOf(LicensedToText)
    End Function

    Public Shared Function LimitCaptionKey() As String
        Return NameOf(LimitCaptionKey)
    End Function

    Public Shared Function LoadErrorCaption() As String
        Return NameOf(LoadErrorCaption)
    End Function

    Public Shared Function LockedColumnName() As String
        Return GetCachedString287()
    End Function

    Public Shared Function LockMoveMarker() As String
        Return NameOf(LockMoveMarker)
    End Function

    Public Shared Function M() As String
        Return NameOf(M)
    End Function

    Public Shared Function m2() As String
        Return NameOf(m2)
    End Function

    Public Shared Function MainTitle() As String
        Return NameOf(MainTitle)
    End Function

    Public Shared Function MessageCaption() As String
        Return NameOf(MessageCaption)
    End Function

    Public Shared Function MessageSeparator() As String
        Return NameOf(MessageSeparator)
    End Function

    Public Shared Function MinimumGapCaptionKey() As String
        Return NameOf(MinimumGapCaptionKey)
    End Function

    Public Shared Function Minutes() As String
        Return NameOf(Minutes)
    End Function

    Public Shared Function MinutesSuffix() As String
        Return NameOf(MinutesSuffix)
    End Function

    Public Shared Function MoveDownText() As String
        Return NameOf(MoveDownText)
    End Function

    Public Shared Function MoveUpText() As String
        Return NameOf(MoveUpText)
    End Function

    Public Shared Function N() As String
        Return NameOf(N)
    End Function

    Public Shared Function n2() As String
        Return NameOf(n2)
    End Function

    Public Shared Function NameCaption() As String
        Return NameOf(NameCaption)
    End Function

    Public Shared Function Networkoverview() As String
        Return NameOf(Networkoverview)
    End Function

    Public Shared Function NewText() As String
        Return NameOf(NewText)
    End Function

    Public Shared Function NextLevel() As String
        Return NameOf(NextLevel)
    End Function

    Public Shared Function NextText() As String
        Return NameOf(NextText)
    End Function

    Public Shared Function NextToolTip() As String
        Return NameOf(NextToolTip)
    End Function

    Public Shared Function NoDataMessageKey() As String
        Return NameOf(NoDataMessageKey)
    End Function

    Public Shared Function NoFileText() As String
        Return NameOf(NoFileText)
    End Function

    Public Shared Function NoRowsMessageKey() As String
        Return NameOf(NoRowsMessageKey)
    End Function

    Public Shared Function NothingToPrintKey() As String
        Return NameOf(NothingToPrintKey)
    End Function

    Public Shared Function NoYellowCard() As String
        Return NameOf(NoYellowCard)
    End Function

    Public Shared Function NumberColumnText() As String
        Return NameOf(NumberColumnText)
    End Function

    Public Shared Function O() As String
        Return NameOf(O)
    End Function

    Public Shared Function o2() As String
        Return NameOf(o2)
    End Function

    Public Shared Function OpenFileFilter() As String
        Return NameOf(OpenFileFilter) & "|*.txt"
    End Function

    Public Shared Function OpenText() As String
        Return NameOf(OpenText)
    End Function

    Public Shared Function OptionsText() As String
        Return NameOf(OptionsText)
    End Function

    Public Shared Function OrderCaption() As String
        Return NameOf(OrderCaption)
    End Function

    Public Shared Function OrdinalColumnName() As String
        Return ResultColumn4Name()
    End Function

    Public Shared Function P() As String
        Return NameOf(P)
    End Function

    Public Shared Function p2() As String
        Return NameOf(p2)
    End Function

    Public Shared Function PageText() As String
        Return NameOf(PageText)
    End Function

    Public Shared Function PageWord() As String
        Return NameOf(PageWord)
    End Function

    Public Shared Function PercentSuffix() As String
        Return NameOf(PercentSuffix)
    End Function

    Public Shared Function Period() As String
        Return NameOf(Period)
    End Function

    Public Shared Function PeriodsMissing() As String
        Return NameOf(PeriodsMissing) & " {0}"
    End Function

    Public Shared Function Players() As String
        Return NameOf(Players)
    End Function

    Public Shared Function PlayerSegment() As String
        Return NameOf(PlayerSegment) & " {0} {1} {2}"
    End Function

    Public Shared Function PrimaryText() As String
        Return NameOf(PrimaryText)
    End Function

    Public Shared Function PrimaryToolTip() As String
        Return NameOf(PrimaryToolTip)
    End Function

    Public Shared Function PrintAllText() As String
        Return NameOf(PrintAllText)
    End Function

    Public Shared Function PrintMenuText() As String
        Return NameOf(PrintMenuText)
    End Function

    Public Shared Function PrintPreview() As String
        Return NameOf(PrintPreview)
    End Function

    Public Shared Function PrintPreviewTitleKey() As String
        Return NameOf(PrintPreviewTitleKey)
    End Function

    Public Shared Function PrintPreviewWindow() As String
        Return NameOf(PrintPreviewWindow)
    End Function

    Public Shared Function PrintText() As String
        Return NameOf(PrintText)
    End Function

    Public Shared Function PrintTitleKey() As String
        Return NameOf(PrintTitleKey)
    End Function

    Public Shared Function Q() As String
        Return NameOf(Q)
    End Function

    Public Shared Function q2() As String
        Return NameOf(q2)
    End Function

    Public Shared Function QuantityColumnText() As String
        Return NameOf(QuantityColumnText)
    End Function

    Public Shared Function QuantityText() As String
        Return NameOf(QuantityText)
    End Function

    Public Shared Function r() As String
        Return NameOf(r)
    End Function

    Public Shared Function R2() As String
        Return NameOf(R2)
    End Function

    Public Shared Function RankColumnName() As String
        Return ResultColumn1Name()
    End Function

    Public Shared Function RegistryKeyPath() As String
        Return "Software\DRARILIX\pipe-tunes\nastavenia"
    End Function

    Public Shared Function RemoveText() As String
        Return NameOf(RemoveText)
    End Function

    Public Shared Function ReportText() As String
        Return NameOf(ReportText)
    End Function

    Public Shared Function RestartText() As String
        Return NameOf(RestartText)
    End Function

    Public Shared Function ResultColumn1Header() As String
        Return NameOf(ResultColumn1Header)
    End Function

    Public Shared Function ResultColumn1Name() As String
        Return NameOf(ResultColumn1Name)
    End Function

    Public Shared Function ResultColumn2Header() As String
        Return NameOf(ResultColumn2Header)
    End Function

    Public Shared Function ResultColumn3Header() As String
        Return NameOf(ResultColumn3Header)
    End Function

    Public Shared Function ResultColumn4Header() As String
        Return NameOf(ResultColumn4Header)
    End Function

    Public Shared Function ResultColumn4Name() As String
        Return NameOf(ResultColumn4Name)
    End Function

    Public Shared Function ResultColumn5Header() As String
        Return NameOf(ResultColumn5Header)
    End Function

    Public Shared Function ResultColumn6Header() As String
        Return GetCachedString4171() & "1"
    End Function

    Public Shared Function ResultGroupTitle() As String
        Return NameOf(ResultGroupTitle)
    End Function

    Public Shared Function RunMenuText() As String
        Return NameOf(RunMenuText)
    End Function

    Public Shared Function S() As String
        Return NameOf(S)
    End Function

    Public Shared Function SampleName() As String
        Return NameOf(SampleName)
    End Function

    Public Shared Function SampleOrderNumber() As String
        Return NameOf(SampleOrderNumber)
    End Function

    Public Shared Function SampleText() As String
        Return NameOf(SampleText)
    End Function

    Public Shared Function SaveErrorTitleKey() As String
        Return NameOf(SaveErrorTitleKey)
    End Function

    Public Shared Function SaveText() As String
        Return NameOf(SaveText)
    End Function

    Public Shared Function SecondTipColumnName() As String
        Return ResultColumn4Name()
    End Function

    Public Shared Function SectionCuts() As String
        Return NameOf(SectionCuts)
    End Function

    Public Shared Function SectionGroups() As String
        Return NameOf(SectionGroups)
    End Function

    Public Shared Function SectionUnfulfilled() As String
        Return NameOf(SectionUnfulfilled)
    End Function

    Public Shared Function SelectedStatusKey() As String
        Return NameOf(SelectedStatusKey)
    End Function

    Public Shared Function Separator() As String
        Return NameOf(Separator)
    End Function

    Public Shared Function ShowWebLinks() As String
        Return NameOf(ShowWebLinks)
    End Function

    Public Shared Function SkippedLinesMessage() As String
        Return NameOf(SkippedLinesMessage)
    End Function

    Public Shared Function SkipText() As String
        Return NameOf(SkipText)
    End Function

    Public Shared Function SpaceString() As String
        Return NameOf(SpaceString)
    End Function

    Public Shared Function SpaceText() As String
        Return " "
    End Function

    Public Shared Function StandardKindText() As String
        Return NameOf(StandardKindText)
    End Function

    Public Shared Function StartText() As String
        Return NameOf(StartText)
    End Function

    Public Shared Function StartWithDataText() As String
        Return NameOf(StartWithDataText)
    End Function

    Public Shared Function StatusText() As String
        Return NameOf(StatusText)
    End Function

    Public Shared Function Step1Text() As String
        Return NameOf(Step1Text)
    End Function

    Public Shared Function Step1Title() As String
        Return NameOf(Step1Title)
    End Function

    Public Shared Function Step2Text() As String
        Return NameOf(Step2Text)
    End Function

    Public Shared Function Step2Title() As String
        Return NameOf(Step2Title)
    End Function

    Public Shared Function Step3Note() As String
        Return NameOf(Step3Note)
    End Function

    Public Shared Function Step3SampleText() As String
        Return NameOf(Step3SampleText)
    End Function

    Public Shared Function Step3Text() As String
        Return NameOf(Step3Text)
    End Function

    Public Shared Function Step3Title() As String
        Return NameOf(Step3Title)
    End Function

    Public Shared Function Step4Text() As String
        Return NameOf(Step4Text)
    End Function

    Public Shared Function Step4Title() As String
        Return NameOf(Step4Title)
    End Function

    Public Shared Function Step5Text() As String
        Return NameOf(Step5Text)
    End Function

    Public Shared Function Step5Title() As String
        Return NameOf(Step5Title)
    End Function

    Public Shared Function Step6Text() As String
        Return NameOf(Step6Text)
    End Function

    Public Shared Function Step6Title() As String
        Return NameOf(Step6Title)
    End Function

    Public Shared Function Step7Text() As String
        Return NameOf(Step7Text)
    End Function

    Public Shared Function Step7Title() As String
        Return NameOf(Step7Title)
    End Function

    Public Shared Function String_Empty() As String
        Return String.Empty
    End Function

    Public Shared Function T() As String
        Return NameOf(T)
    End Function

    Public Shared Function TimeSeparator() As String
        Return ":"
    End Function

    Public Shared Function TipInfix() As String
        Return NameOf(TipInfix)
    End Function

    Public Shared Function TipSuffix() As String
        Return NameOf(TipSuffix)
    End Function

    Public Shared Function TitleFour() As String
        Return NameOf(TitleFour)
    End Function

    Public Shared Function TitleOne() As String
        Return NameOf(TitleOne)
    End Function

    Public Shared Function TitleSix() As String
        Return NameOf(TitleSix)
    End Function

    Public Shared Function TitleThree() As String
        Return NameOf(TitleThree)
    End Function

    Public Shared Function TitleTwo() As String
        Return NameOf(TitleTwo)
    End Function

    Public Shared Function TitleWithUnderline() As String
        Return NameOf(TitleWithUnderline)
    End Function

    Public Shared Function ToolsText() As String
        Return NameOf(ToolsText)
    End Function

    Public Shared Function TotalCapacityCaptionKey() As String
        Return NameOf(TotalCapacityCaptionKey)
    End Function

    Public Shared Function TotalFormatKey() As String
        Return NameOf(TotalFormatKey) & " {0}"
    End Function

    Public Shared Function TotalWithTimeFormatKey() As String
        Return NameOf(TotalWithTimeFormatKey) & " {0} {1}"
    End Function

    Public Shared Function TrialFormat() As String
        Return NameOf(TrialFormat) & " {0}"
    End Function

    Public Shared Function TryItText() As String
        Return NameOf(TryItText)
    End Function

    Public Shared Function TutorialMenuText() As String
        Return NameOf(TutorialMenuText)
    End Function

    Public Shared Function u() As String
        Return String.Empty
    End Function

    Public Shared Function U2() As String
        Return NameOf(U2)
    End Function

    Public Shared Function UiFontName() As String
        Return NameOf(UiFontName)
    End Function

    Public Shared Function UnitSeparator() As String
        Return NameOf(UnitSeparator)
    End Function

    Public Shared Function UnitSeparatorTwo() As String
        Return NameOf(UnitSeparatorTwo)
    End Function

    Public Shared Function UnitsText() As String
        Return NameOf(UnitsText)
    End Function

    Public Shared Function UnitSuffix() As String
        Return NameOf(UnitSuffix)
    End Function

    Public Shared Function UntitledKey() As String
        Return NameOf(UntitledKey)
    End Function

    Public Shared Function ValidUntilText() As String
        Return NameOf(ValidUntilText)
    End Function

    Public Shared Function ViewText() As String
        Return NameOf(ViewText)
    End Function

    Public Shared Function VisualizationFontName() As String
        Return NameOf(VisualizationFontName)
    End Function

    Public Shared Function w() As String
        Return NameOf(w)
    End Function

    Public Shared Function WasteCaption() As String
        Return NameOf(WasteCaption)
    End Function

    Public Shared Function WasteCountCaption() As String
        Return NameOf(WasteCountCaption)
    End Function

    Public Shared Function WelcomeLine1() As String
        Return NameOf(WelcomeLine1)
    End Function

    Public Shared Function WelcomeLine2() As String
        Return NameOf(WelcomeLine2)
    End Function

    Public Shared Function WelcomeLine3() As String
        Return NameOf(WelcomeLine3)
    End Function

    Public Shared Function WelcomeTitle() As String
        Return NameOf(WelcomeTitle)
    End Function

    Public Shared Function X() As String
        Return NameOf(X)
    End Function

    Public Shared Function x2() As String
        Return NameOf(x2)
    End Function

    Public Shared Function Y() As String
        Return NameOf(Y)
    End Function

    Public Shared Function y2() As String
        Return NameOf(y2)
    End Function

    Public Shared Function YellowCard() As String
        Return NameOf(YellowCard)
    End Function

    Public Shared Function YieldCaption() As String
        Return NameOf(YieldCaption)
    End Function

    Public Shared Function Z() As String
        Return NameOf(Z)
    End Function
End Class
End Namespace
