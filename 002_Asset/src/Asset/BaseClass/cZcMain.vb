' Holds one asset record as a set of read/write properties over private fields, with no
' validation, persistence or calculation of its own; callers fill the object, read it back and
' give the values their meaning. Most properties pass a value straight through to a field of the
' same type. The tax flag, the two year properties and the two auto-voucher ids convert between
' types on the way in or out, so reading one back may not return exactly what was written. Four
' date-like string fields start from JMPUB.Pub1.curDate; the other strings start empty, numeric
' fields at zero and the tax flag at False.
Option Explicit On
Namespace Asset.BaseClass
    Public Class cZcMain
        Private m_bh As String = ""
        ''' <summary>
        ''' Read and written only through OldBH, so whatever is assigned to OldBH lands here.
        ''' </summary>
        Private m_newbh As String = ""
        Private m_mc As String = ""
        Private m_xh As String = ""
        Private m_zclb As String = ""
        Private m_xxpz As String = ""
        Private m_gjbh As String = ""
        Private m_sccj As String = ""
        Private m_sccjDesc As String = ""
        ''' <summary>
        ''' The field initializer runs once per construction, so each instance keeps the
        ''' JMPUB.Pub1.curDate string of that moment. Later changes to that value do not reach
        ''' existing objects. The same holds for m_rzrq, m_login and m_qlrq.
        ''' </summary>
        Private m_ccrq As String = JMPUB.Pub1.curDate
        Private m_zjfs As String = ""
        Private m_sybm As String = ""
        Private m_syqk As String = ""
        Private m_cfdd As String = ""
        Private m_bgry As String = ""
        Private m_rzrq As String = JMPUB.Pub1.curDate
        Private m_sl As Integer = 0
        Private m_dw As String = ""
        ''' <summary>
        ''' DJ, YZ, Ljzj, JZ, Jczl and ValDispose are each stored on their own as Long. Nothing here
        ''' derives JZ from YZ and Ljzj, or YZ from SL and DJ, so any agreement among them comes
        ''' from the code that sets them.
        ''' </summary>
        Private m_dj As Long = 0
        Private m_yz As Long = 0
        Private m_ljzj As Long = 0
        Private m_jz As Long = 0
        Private m_jczl As Long = 0
        Private m_zjff As String = ""

        Private m_valdispose As Long = 0
        Private m_nx As Integer = 0
        Private m_login As String = JMPUB.Pub1.curDate
        Private m_loginer As String = ""
        Private m_DetailCode As String = ""
        Private m_DetailCodedesc As String = ""
        ''' <summary>
        ''' Paired in name with m_docyear, but neither setter touches the other field, so changing
        ''' one leaves the other stale.
        ''' </summary>
        Private m_tempdocno As Integer = 0
        Private m_docyear As Integer = 0
        Private m_rdno As Integer = 0
        Private m_invname As String = "" '装配资产时存放外包装名称.
        '''工具信息-使用记录凭证号(不是固定资产的使用记录凭证).
        Private m_tempdocnouse As Integer = 0
        Private m_docyearuse As Integer = 0

        '购置时自动生成的凭证tempdocno
        Private m_idAutoDocBuy As Long = 0
        '使用时自动生成的凭证tempdocno
        Private m_idAutoDocUse As Long = 0
        ''' <summary>
        ''' 使用记录凭证号
        ''' </summary>
        Private m_Userdno As Integer = 0
        ''' <summary>
        ''' 使用记录凭证号对应年度
        ''' </summary>
        Private m_yearrdnouse As Integer = 0
        ''' <summary>
        ''' Stored as Boolean but exposed through the Integer-typed Tax property, which converts on
        ''' every access.
        ''' </summary>
        Private m_Tax As Boolean = False

        Private m_qlr As String = ""
        Private m_qlfs As String = ""
        Private m_qlrq As String = JMPUB.Pub1.curDate
        Private m_memo As String = ""
        Private m_pzr As String = ""
#Region "属性设置"

        Public Property BH() As String
            Get
                BH = m_bh
            End Get
            Set(ByVal Value As String)
                m_bh = Value
            End Set
        End Property

        ''' <summary>
        ''' Independent of docyear and rdno; assigning one does not reset or check the others.
        ''' </summary>
        Public Property tempdocno() As Integer
            '''购置凭证号
            Get
                tempdocno = m_tempdocno
            End Get
            Set(ByVal Value As Integer)
                m_tempdocno = Value
            End Set
        End Property

        ''' <summary>
        ''' Assigning any nonzero Integer stores True and 0 stores False. Reading converts back with
        ''' True becoming -1, so writing 1 reads back as -1 and writing 5 also reads back as -1.
        ''' Test the result against 0, not 1.
        ''' </summary>
        Public Property Tax() As Integer
            Get
                Tax = m_Tax
            End Get
            Set(ByVal Value As Integer)
                m_Tax = Value
            End Set
        End Property

        ''' <summary>
        ''' The setter parses with Val, which reads the leading numeric part and stops at the first
        ''' character it cannot use: "2023" and "2023年" both store 2023, while "" or text with no
        ''' leading digits stores 0. Val returns a Double, and a fraction is rounded when stored, so
        ''' "2023.6" stores 2024. The getter turns the Integer back into text, so an unset year
        ''' reads as "0", not as an empty string.
        ''' </summary>
        Public Property docyear() As String
            Get
                docyear = m_docyear
            End Get
            Set(ByVal Value As String)
                m_docyear = Val(Value)
            End Set
        End Property

        Public Property rdno() As Integer
            Get
                rdno = m_rdno
            End Get
            Set(ByVal Value As Integer)
                m_rdno = Value
            End Set
        End Property
        ''' <summary>
        ''' 使用记录凭证号
        ''' </summary>
        Public Property rdnoUse() As Integer
            Get
                rdnoUse = m_Userdno
            End Get
            Set(ByVal Value As Integer)
                m_Userdno = Value
            End Set
        End Property
        ''' <summary>
        ''' 使用记录凭证号对应年度
        ''' </summary>
        Public Property yearrdnoUse() As Integer
            Get
                yearrdnoUse = m_yearrdnouse
            End Get
            Set(ByVal Value As Integer)
                m_yearrdnouse = Value
            End Set
        End Property

        Public Property invname() As String
            Get
                Return m_invname
            End Get
            Set(ByVal Value As String)
                m_invname = Value
            End Set
        End Property
        ''' <summary>
        ''' 使用记录凭证号分三类:1.使用记录凭证号;2.装配进内部的固定资产凭证号;3.拆卸的暂存的凭证号.
        ''' </summary>
        Public Property tempdocnouse() As Integer
            Get
                Return m_tempdocnouse
            End Get
            Set(ByVal Value As Integer)
                m_tempdocnouse = Value
            End Set
        End Property
        ''' <summary>
        ''' Unlike docyear, the setter uses an implicit string-to-Integer conversion, not Val.
        ''' "2023" stores 2023, but "" or text that is not a number raises InvalidCastException
        ''' instead of storing 0.
        ''' </summary>
        Public Property docyearuse() As String
            Get
                Return m_docyearuse
            End Get
            Set(ByVal Value As String)
                m_docyearuse = Value
            End Set
        End Property

        ''' <summary>
        ''' Integer property over a Long field. The field is only assigned here and by its zero
        ''' initializer, so it always stays within Integer range and the narrowing read cannot
        ''' overflow.
        ''' </summary>
        Public Property idAutoDocBuy() As Integer
            Get
                Return m_idAutoDocBuy
            End Get
            Set(ByVal Value As Integer)
                m_idAutoDocBuy = Value
            End Set
        End Property
        ''' <summary>
        ''' Same Integer-over-Long arrangement as idAutoDocBuy, with the same range guarantee.
        ''' </summary>
        Public Property idAutoDocUse() As Integer
            Get
                Return m_idAutoDocUse
            End Get
            Set(ByVal Value As Integer)
                m_idAutoDocUse = Value
            End Set
        End Property
        ''' <summary>
        ''' Reads and writes m_newbh. It is independent of BH, so changing BH does not move the old
        ''' value here; callers copy it over themselves if needed.
        ''' </summary>
        Public Property OldBH() As String
            Get
                OldBH = m_newbh
            End Get
            Set(ByVal Value As String)
                m_newbh = Value
            End Set
        End Property

        Public Property MC() As String
            Get
                MC = m_mc
            End Get
            Set(ByVal Value As String)
                m_mc = Value
            End Set
        End Property
        Public Property XH() As String
            Get
                XH = m_xh
            End Get
            Set(ByVal Value As String)
                m_xh = Value
            End Set
        End Property
        Public Property Zclb() As String
            Get
                Zclb = m_zclb
            End Get
            Set(ByVal Value As String)
                m_zclb = Value
            End Set
        End Property
        Public Property Xxpz() As String
            Get
                Xxpz = m_xxpz
            End Get
            Set(ByVal Value As String)
                m_xxpz = Value
            End Set
        End Property
        Public Property Gjbh() As String
            Get
                Gjbh = m_gjbh
            End Get
            Set(ByVal Value As String)
                m_gjbh = Value
            End Set
        End Property
        ''' <summary>
        ''' Dates are held as free text. The setter accepts any string without parsing, so format
        ''' and validity are whatever the caller supplies, and the value stays at the
        ''' construction-time curDate until something assigns it.
        ''' </summary>
        Public Property Ccrq() As String
            Get
                Ccrq = m_ccrq
            End Get
            Set(ByVal Value As String)
                m_ccrq = Value
            End Set
        End Property
        Public Property Sccj() As String
            Get
                Sccj = m_sccj
            End Get
            Set(ByVal Value As String)
                m_sccj = Value
            End Set
        End Property
        ''' <summary>
        ''' Only stores the description beside Sccj; it is not looked up or refreshed when Sccj
        ''' changes.
        ''' </summary>
        Public Property SccjDesc() As String
            Get
                SccjDesc = m_sccjDesc
            End Get
            Set(ByVal Value As String)
                m_sccjDesc = Value
            End Set
        End Property
        Public Property Zjfs() As String
            Get
                Zjfs = m_zjfs
            End Get
            Set(ByVal Value As String)
                m_zjfs = Value
            End Set
        End Property
        Public Property Sybm() As String
            Get
                Sybm = m_sybm
            End Get
            Set(ByVal Value As String)
                m_sybm = Value
            End Set
        End Property
        Public Property Syqk() As String
            Get
                Syqk = m_syqk
            End Get
            Set(ByVal Value As String)
                m_syqk = Value
            End Set
        End Property
        Public Property Cfdd() As String
            Get
                Cfdd = m_cfdd
            End Get
            Set(ByVal Value As String)
                m_cfdd = Value
            End Set
        End Property
        Public Property Bgry() As String
            Get
                Bgry = m_bgry
            End Get
            Set(ByVal Value As String)
                m_bgry = Value
            End Set
        End Property
        ''' <summary>
        ''' Same free-text date handling as Ccrq, with the same construction-time default.
        ''' </summary>
        Public Property Rzrq() As String
            Get
                Rzrq = m_rzrq
            End Get
            Set(ByVal Value As String)
                m_rzrq = Value
            End Set
        End Property
        ''' <summary>
        ''' Quantity as Integer; no check keeps it positive or ties it to DJ or YZ.
        ''' </summary>
        Public Property SL() As Integer
            Get
                SL = m_sl
            End Get
            Set(ByVal Value As Integer)
                m_sl = Value
            End Set
        End Property
        Public Property DW() As String
            Get
                DW = m_dw
            End Get
            Set(ByVal Value As String)
                m_dw = Value
            End Set
        End Property
        Public Property DJ() As Long
            Get
                DJ = m_dj
            End Get
            Set(ByVal Value As Long)
                m_dj = Value
            End Set
        End Property

        Public Property YZ() As Long
            Get
                YZ = m_yz
            End Get
            Set(ByVal Value As Long)
                m_yz = Value
            End Set
        End Property
        Public Property Ljzj() As Long
            Get
                Ljzj = m_ljzj
            End Get
            Set(ByVal Value As Long)
                m_ljzj = Value
            End Set
        End Property
        Public Property JZ() As Long
            Get
                JZ = m_jz
            End Get
            Set(ByVal Value As Long)
                m_jz = Value
            End Set
        End Property
        Public Property Jczl() As Long
            Get
                Jczl = m_jczl
            End Get
            Set(ByVal Value As Long)
                m_jczl = Value
            End Set
        End Property
        Public Property Zjff() As String
            Get
                Zjff = m_zjff
            End Get
            Set(ByVal Value As String)
                m_zjff = Value
            End Set
        End Property
        Public Property Nx() As Integer
            Get
                Nx = m_nx
            End Get
            Set(ByVal Value As Integer)
                m_nx = Value
            End Set
        End Property
        ''' <summary>
        ''' Despite the name, this holds a date-like string defaulting to curDate, like Ccrq and
        ''' Rzrq; the user text lives in Loginer.
        ''' </summary>
        Public Property Login() As String
            Get
                Login = m_login
            End Get
            Set(ByVal Value As String)
                m_login = Value
            End Set
        End Property
        Public Property Loginer() As String
            Get
                Loginer = m_loginer
            End Get
            Set(ByVal Value As String)
                m_loginer = Value
            End Set
        End Property
        Public Property Qlr() As String
            Get
                Qlr = m_qlr
            End Get
            Set(ByVal Value As String)
                m_qlr = Value
            End Set
        End Property
        Public Property Qlfs() As String
            Get
                Qlfs = m_qlfs
            End Get
            Set(ByVal Value As String)
                m_qlfs = Value
            End Set
        End Property
        ''' <summary>
        ''' Free-text date like the others; it defaults to curDate even when no Qlr or Qlfs has been
        ''' set.
        ''' </summary>
        Public Property Qlrq() As String
            Get
                Qlrq = m_qlrq
            End Get
            Set(ByVal Value As String)
                m_qlrq = Value
            End Set
        End Property
        Public Property Pzr() As String
            Get
                Pzr = m_pzr
            End Get
            Set(ByVal Value As String)
                m_pzr = Value
            End Set
        End Property
        Public Property Memo() As String
            Get
                Memo = m_memo
            End Get
            Set(ByVal Value As String)
                m_memo = Value
            End Set
        End Property
        ''' <summary>
        ''' The code and DetailCodedesc are stored separately; setting one does not look up or clear
        ''' the other.
        ''' </summary>
        Public Property DetailCode() As String
            Get
                DetailCode = m_DetailCode
            End Get
            Set(ByVal Value As String)
                m_DetailCode = Value
            End Set
        End Property
        Public Property DetailCodedesc() As String
            Get
                DetailCodedesc = m_DetailCodedesc
            End Get
            Set(ByVal Value As String)
                m_DetailCodedesc = Value
            End Set
        End Property
        ''' <summary>
        ''' Long value stored as is, with no link to JZ or Ljzj inside this class.
        ''' </summary>
        Public Property ValDispose() As Long
            Get
                ValDispose = m_valdispose
            End Get
            Set(ByVal Value As Long)
                m_valdispose = Value
            End Set
        End Property
#End Region
    End Class
End Namespace
