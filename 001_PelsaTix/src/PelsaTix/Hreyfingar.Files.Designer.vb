Namespace PelsaTix
Partial Public Class Hreyfingar
    Inherits System.Windows.Forms.Form

    Partial Private Class TalnefenStofn_f
        Inherits ASNA.VisualRPG.Runtime.DBFile
        Friend Sub ClearAM0001P1(def As Boolean, reinit As Boolean)
            With Me.parent
                If Not def Then
                    If reinit Then
                        'Alternate on formats
                        'Format AM0001P1
                    Else
                    End If
                    .ATKENN = 0
                    'Field level initialzition
                End If
                If Not reinit Then
                    'Format AM0001P1
                Else
                End If
                .ATEINK = " "
                .ATNAFN = "                               "
                .ATRANA = "                               "
                .ATHEIM = "                     "
                .ATHEIT = "                     "
                .ATPONR = 0
                .ATFDAG = 0
                .ATFMAN = 0
                .ATFART = 0
                .ATKYN = " "
                .ATFJSK = 0
                .ATHJU = " "
                .ATMAKI = 0
                .ATUMBM = 0
                .ATSOKN = "   "
                .ATBANN = " "
                .ATKEVI = 0
                .ATBTIL = "                               "
                .ATAFDR = "    "
                .ATDAGS = 0
                .ATSVFE = "    "
                .ATREKF = " "
                .ATREK2 = "  "
                .ATSEMI = "                "
                .ATPOHO = 0
                .ATPOPO = 0
                .ATSVF2 = "    "
                .ATSVF3 = "    "
                .ATAVGR = 0
                .ATISAT = "     "
                .ATVASK = "          "
                .ATDABR = 0
                .ATADSE = "            "
                .ATSILO = "            "
                .ATL112 = "            "
                .ATNYSK = 0
                .ATNYRA = " "
                .ATKDAG = 0
            End With 'parent
        End Sub 'ClearAM0001P1
        Private buffer As Global.a.AM0001P
        Private parent As Global.PelsaTix.Hreyfingar
#Region "Support for multiple formats"
        Protected Overrides Sub populateFields()
            With DirectCast(parent, Global.PelsaTix.Hreyfingar)
                With DirectCast(buffer, Global.a.AM0001P).RecordAM0001P1
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATEINK = .ATEINK
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATKENN = .ATKENN
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATNAFN = .ATNAFN
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATRANA = .ATRANA
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATHEIM = .ATHEIM
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATHEIT = .ATHEIT
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATPONR = .ATPONR
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATFDAG = .ATFDAG
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATFMAN = .ATFMAN
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATFART = .ATFART
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATKYN = .ATKYN
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATFJSK = .ATFJSK
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATHJU = .ATHJU
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATMAKI = .ATMAKI
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATUMBM = .ATUMBM
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATSOKN = .ATSOKN
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATBANN = .ATBANN
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATKEVI = .ATKEVI
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATBTIL = .ATBTIL
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATAFDR = .ATAFDR
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATDAGS = .ATDAGS
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATSVFE = .ATSVFE
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATREKF = .ATREKF
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATREK2 = .ATREK2
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATSEMI = .ATSEMI
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATPOHO = .ATPOHO
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATPOPO = .ATPOPO
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATSVF2 = .ATSVF2
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATSVF3 = .ATSVF3
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATAVGR = .ATAVGR
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATISAT = .ATISAT
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATVASK = .ATVASK
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATDABR = .ATDABR
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATADSE = .ATADSE
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATSILO = .ATSILO
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATL112 = .ATL112
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATNYSK = .ATNYSK
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATNYRA = .ATNYRA
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).ATKDAG = .ATKDAG
                End With 'AM0001P1
            End With 'parent
        End Sub
#End Region
    End Class 'TalnefenStofn_f
    Private Class ip0001L_f
        Inherits ASNA.VisualRPG.Runtime.DBFile
        Friend Sub ClearIP0000P1(def As Boolean, reinit As Boolean)
            With Me.parent
                If Not def Then
                    If reinit Then
                        'Alternate on formats
                        'Format IP0000P1
                    Else
                    End If
                    .IPSTAA = 0
                    .IPSTMM = 0
                    .IPSTDD = 0
                    .IPKTAL = 0
                    'Field level initialzition
                End If
                If Not reinit Then
                    'Format IP0000P1
                Else
                End If
                .IPHEIM = "                     "
                .IPPONR = 0
                .IPSVFE = "    "
                .IPSVFV = "    "
                .IPSTGR = "        "
                .IPBRAA = 0
                .IPBRMM = 0
                .IPBRDD = 0
                .IPTEGU = " "
            End With 'parent
        End Sub 'ClearIP0000P1
        Private buffer As Global.PelsaTix.FileBuffers.Hreyfingar_ip0001L
        Private parent As Global.PelsaTix.Hreyfingar
        Public Sub New(ByVal parent As Global.PelsaTix.Hreyfingar, ByVal name As String, ByVal filename As String, ByVal lineNum As Integer, ByVal sourceFile As String, ByVal isOptional As Boolean, ByVal fieldCount As Integer, ByVal formatNames As String, ByVal fieldNames As String, ByVal declaredClass As String, ByVal canDeleteAndUpdate As Boolean, ByVal canInsert As Boolean, ByVal initialize As Action)
            MyBase.New("ip0001L", name, filename, lineNum, sourceFile, isOptional, fieldCount, formatNames, fieldNames, declaredClass, canDeleteAndUpdate, canInsert, initialize)
            Me.parent = parent
        End Sub
        Public KeyIP0000P1 As Global.PelsaTix.FileBuffers.Hreyfingar_ip0001L.IP0000P1.Key
        Public KezIP0000P1 As Global.PelsaTix.FileBuffers.Hreyfingar_ip0001L.IP0000P1.Key
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New Global.PelsaTix.FileBuffers.Hreyfingar_ip0001L()
            KeyIP0000P1 = New Global.PelsaTix.FileBuffers.Hreyfingar_ip0001L.IP0000P1.Key()
            KezIP0000P1 = New Global.PelsaTix.FileBuffers.Hreyfingar_ip0001L.IP0000P1.Key()
            Return buffer
        End Function
#Region "Support for multiple formats"
        Protected Overrides Sub populateBuffer(ByVal format As String)
            With DirectCast(buffer, Global.PelsaTix.FileBuffers.Hreyfingar_ip0001L).lw
                .IPKTAL = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPKTAL
                .IPHEIM = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPHEIM
                .IPPONR = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPPONR
                .IPSVFE = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSVFE
                .IPSVFV = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSVFV
                .IPSTGR = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSTGR
                .IPBRAA = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPBRAA
                .IPBRMM = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPBRMM
                .IPBRDD = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPBRDD
                .IPTEGU = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPTEGU
                .IPSTAA = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSTAA
                .IPSTMM = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSTMM
                .IPSTDD = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSTDD
            End With 'IP0000P1
        End Sub
        Protected Overrides Sub populateBufferWithFields(ByVal recordFormatName As String, ByVal fields As String())
            With DirectCast(parent, Global.PelsaTix.Hreyfingar)
                With DirectCast(buffer, Global.PelsaTix.FileBuffers.Hreyfingar_ip0001L).lw
                    Dim j As Integer = 0
                    Do
                        fields(j) = fields(j).ToUpper()
                        j = j + 1
                    Loop Until j >= fields.Length
                    If Array.IndexOf(fields, "IPKTAL") >= 0 Then
                        .IPKTAL = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPKTAL
                    End If
                    If Array.IndexOf(fields, "IPHEIM") >= 0 Then
                        .IPHEIM = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPHEIM
                    End If
                    If Array.IndexOf(fields, "IPPONR") >= 0 Then
                        .IPPONR = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPPONR
                    End If
                    If Array.IndexOf(fields, "IPSVFE") >= 0 Then
                        .IPSVFE = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSVFE
                    End If
                    If Array.IndexOf(fields, "IPSVFV") >= 0 Then
                        .IPSVFV = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSVFV
                    End If
                    If Array.IndexOf(fields, "IPSTGR") >= 0 Then
                        .IPSTGR = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSTGR
                    End If
                    If Array.IndexOf(fields, "IPBRAA") >= 0 Then
                        .IPBRAA = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPBRAA
                    End If
                    If Array.IndexOf(fields, "IPBRMM") >= 0 Then
                        .IPBRMM = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPBRMM
                    End If
                    If Array.IndexOf(fields, "IPBRDD") >= 0 Then
                        .IPBRDD = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPBRDD
                    End If
                    If Array.IndexOf(fields, "IPTEGU") >= 0 Then
                        .IPTEGU = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPTEGU
                    End If
                    If Array.IndexOf(fields, "IPSTAA") >= 0 Then
                        .IPSTAA = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSTAA
                    End If
                    If Array.IndexOf(fields, "IPSTMM") >= 0 Then
                        .IPSTMM = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSTMM
                    End If
                    If Array.IndexOf(fields, "IPSTDD") >= 0 Then
                        .IPSTDD = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSTDD
                    End If
                End With 'IP0000P1
            End With 'parent
        End Sub
        Protected Overrides Sub populateFields()
            With DirectCast(parent, Global.PelsaTix.Hreyfingar)
                With DirectCast(buffer, Global.PelsaTix.FileBuffers.Hreyfingar_ip0001L).lw
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).IPKTAL = .IPKTAL
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).IPHEIM = .IPHEIM
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).IPPONR = .IPPONR
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSVFE = .IPSVFE
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSVFV = .IPSVFV
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSTGR = .IPSTGR
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).IPBRAA = .IPBRAA
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).IPBRMM = .IPBRMM
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).IPBRDD = .IPBRDD
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).IPTEGU = .IPTEGU
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSTAA = .IPSTAA
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSTMM = .IPSTMM
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSTDD = .IPSTDD
                End With 'IP0000P1
            End With 'parent
        End Sub
#End Region
    End Class 'ip0001L_f
    Private Class ip0002L_f
        Inherits ASNA.VisualRPG.Runtime.DBFile
        Friend Sub ClearIP0000P1(def As Boolean, reinit As Boolean)
            With Me.parent
                If Not def Then
                    If reinit Then
                        'Alternate on formats
                        'Format IP0000P1
                    Else
                    End If
                    .IPBRAA = 0
                    .IPBRMM = 0
                    .IPBRDD = 0
                    .IPKTAL = 0
                    'Field level initialzition
                End If
                If Not reinit Then
                    'Format IP0000P1
                Else
                End If
                .IPHEIM = "                     "
                .IPPONR = 0
                .IPSVFE = "    "
                .IPSVFV = "    "
                .IPSTGR = "        "
                .IPTEGU = " "
                .IPSTAA = 0
                .IPSTMM = 0
                .IPSTDD = 0
            End With 'parent
        End Sub 'ClearIP0000P1
        Private buffer As Global.PelsaTix.FileBuffers.Hreyfingar_ip0002L
        Private parent As Global.PelsaTix.Hreyfingar
        Public Sub New(ByVal parent As Global.PelsaTix.Hreyfingar, ByVal name As String, ByVal filename As String, ByVal lineNum As Integer, ByVal sourceFile As String, ByVal isOptional As Boolean, ByVal fieldCount As Integer, ByVal formatNames As String, ByVal fieldNames As String, ByVal declaredClass As String, ByVal canDeleteAndUpdate As Boolean, ByVal canInsert As Boolean, ByVal initialize As Action)
            MyBase.New("ip0002L", name, filename, lineNum, sourceFile, isOptional, fieldCount, formatNames, fieldNames, declaredClass, canDeleteAndUpdate, canInsert, initialize)
            Me.parent = parent
        End Sub
        Public KeyIP0000P1 As Global.PelsaTix.FileBuffers.Hreyfingar_ip0002L.IP0000P1.Key
        Public KezIP0000P1 As Global.PelsaTix.FileBuffers.Hreyfingar_ip0002L.IP0000P1.Key
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New Global.PelsaTix.FileBuffers.Hreyfingar_ip0002L()
            KeyIP0000P1 = New Global.PelsaTix.FileBuffers.Hreyfingar_ip0002L.IP0000P1.Key()
            KezIP0000P1 = New Global.PelsaTix.FileBuffers.Hreyfingar_ip0002L.IP0000P1.Key()
            Return buffer
        End Function
#Region "Support for multiple formats"
        Protected Overrides Sub populateBuffer(ByVal format As String)
            With DirectCast(buffer, Global.PelsaTix.FileBuffers.Hreyfingar_ip0002L).lx
                .IPKTAL = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPKTAL
                .IPHEIM = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPHEIM
                .IPPONR = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPPONR
                .IPSVFE = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSVFE
                .IPSVFV = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSVFV
                .IPSTGR = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSTGR
                .IPBRAA = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPBRAA
                .IPBRMM = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPBRMM
                .IPBRDD = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPBRDD
                .IPTEGU = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPTEGU
                .IPSTAA = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSTAA
                .IPSTMM = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSTMM
                .IPSTDD = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSTDD
            End With 'IP0000P1
        End Sub
        Protected Overrides Sub populateBufferWithFields(ByVal recordFormatName As String, ByVal fields As String())
            With DirectCast(parent, Global.PelsaTix.Hreyfingar)
                With DirectCast(buffer, Global.PelsaTix.FileBuffers.Hreyfingar_ip0002L).lx
                    Dim j As Integer = 0
                    Do
                        fields(j) = fields(j).ToUpper()
                        j = j + 1
                    Loop Until j >= fields.Length
                    If Array.IndexOf(fields, "IPKTAL") >= 0 Then
                        .IPKTAL = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPKTAL
                    End If
                    If Array.IndexOf(fields, "IPHEIM") >= 0 Then
                        .IPHEIM = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPHEIM
                    End If
                    If Array.IndexOf(fields, "IPPONR") >= 0 Then
                        .IPPONR = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPPONR
                    End If
                    If Array.IndexOf(fields, "IPSVFE") >= 0 Then
                        .IPSVFE = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSVFE
                    End If
                    If Array.IndexOf(fields, "IPSVFV") >= 0 Then
                        .IPSVFV = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSVFV
                    End If
                    If Array.IndexOf(fields, "IPSTGR") >= 0 Then
                        .IPSTGR = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSTGR
                    End If
                    If Array.IndexOf(fields, "IPBRAA") >= 0 Then
                        .IPBRAA = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPBRAA
                    End If
                    If Array.IndexOf(fields, "IPBRMM") >= 0 Then
                        .IPBRMM = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPBRMM
                    End If
                    If Array.IndexOf(fields, "IPBRDD") >= 0 Then
                        .IPBRDD = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPBRDD
                    End If
                    If Array.IndexOf(fields, "IPTEGU") >= 0 Then
                        .IPTEGU = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPTEGU
                    End If
                    If Array.IndexOf(fields, "IPSTAA") >= 0 Then
                        .IPSTAA = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSTAA
                    End If
                    If Array.IndexOf(fields, "IPSTMM") >= 0 Then
                        .IPSTMM = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSTMM
                    End If
                    If Array.IndexOf(fields, "IPSTDD") >= 0 Then
                        .IPSTDD = DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSTDD
                    End If
                End With 'IP0000P1
            End With 'parent
        End Sub
        Protected Overrides Sub populateFields()
            With DirectCast(parent, Global.PelsaTix.Hreyfingar)
                With DirectCast(buffer, Global.PelsaTix.FileBuffers.Hreyfingar_ip0002L).lx
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).IPKTAL = .IPKTAL
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).IPHEIM = .IPHEIM
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).IPPONR = .IPPONR
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSVFE = .IPSVFE
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSVFV = .IPSVFV
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSTGR = .IPSTGR
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).IPBRAA = .IPBRAA
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).IPBRMM = .IPBRMM
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).IPBRDD = .IPBRDD
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).IPTEGU = .IPTEGU
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSTAA = .IPSTAA
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSTMM = .IPSTMM
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).IPSTDD = .IPSTDD
                End With 'IP0000P1
            End With 'parent
        End Sub
#End Region
    End Class 'ip0002L_f
    Private Class MemFileHreyf_f
        Inherits ASNA.VisualRPG.Runtime.MemoryFile
        Friend Sub ClearMemFileFmt1(def As Boolean, reinit As Boolean)
            With Me.parent
                If Not def Then
                    If reinit Then
                        'Alternate on formats
                        'Format MemFileFmt1
                    Else
                    End If
                    'Field level initialzition
                End If
                If Not reinit Then
                    'Format MemFileFmt1
                Else
                    .mKtal = "           "
                    .mNafn = "                               "
                    .mHeim = "                     "
                    .mPonr = "   "
                    .mIbud = "      "
                    .mSvfe = "    "
                    .mStadgr = "         "
                    .mSvfv = "    "
                    .mBrdags = "          "
                    .mTegund = " "
                    .mKdag = "          "
                    .mFjolsk = "           "
                    .mKyn = " "
                    .mRfang = "  "
                    .mRRN1 = 0
                End If
            End With 'parent
        End Sub 'ClearMemFileFmt1
        Private buffer As Global.PelsaTix.MemoryFileBuffers.Hreyfingar_MemFileHreyf
        Private parent As Global.PelsaTix.Hreyfingar
        Public Sub New(ByVal parent As Global.PelsaTix.Hreyfingar)
            MyBase.New("MemFileHreyf")
            Me.parent = parent
        End Sub
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New Global.PelsaTix.MemoryFileBuffers.Hreyfingar_MemFileHreyf
            Return buffer
        End Function
#Region "Support for multiple formats"
        Protected Overrides Sub populateBuffer(ByVal format As String)
            With DirectCast(buffer, Global.PelsaTix.MemoryFileBuffers.Hreyfingar_MemFileHreyf).avl
                .mKtal = DirectCast(parent, Global.PelsaTix.Hreyfingar).mKtal.TrimEnd(Nothing)
                .mNafn = DirectCast(parent, Global.PelsaTix.Hreyfingar).mNafn.TrimEnd(Nothing)
                .mHeim = DirectCast(parent, Global.PelsaTix.Hreyfingar).mHeim.TrimEnd(Nothing)
                .mPonr = DirectCast(parent, Global.PelsaTix.Hreyfingar).mPonr.TrimEnd(Nothing)
                .mIbud = DirectCast(parent, Global.PelsaTix.Hreyfingar).mIbud.TrimEnd(Nothing)
                .mSvfe = DirectCast(parent, Global.PelsaTix.Hreyfingar).mSvfe.TrimEnd(Nothing)
                .mStadgr = DirectCast(parent, Global.PelsaTix.Hreyfingar).mStadgr.TrimEnd(Nothing)
                .mSvfv = DirectCast(parent, Global.PelsaTix.Hreyfingar).mSvfv.TrimEnd(Nothing)
                .mBrdags = DirectCast(parent, Global.PelsaTix.Hreyfingar).mBrdags.TrimEnd(Nothing)
                .mTegund = DirectCast(parent, Global.PelsaTix.Hreyfingar).mTegund.TrimEnd(Nothing)
                .mKdag = DirectCast(parent, Global.PelsaTix.Hreyfingar).mKdag.TrimEnd(Nothing)
                .mFjolsk = DirectCast(parent, Global.PelsaTix.Hreyfingar).mFjolsk.TrimEnd(Nothing)
                .mKyn = DirectCast(parent, Global.PelsaTix.Hreyfingar).mKyn.TrimEnd(Nothing)
                .mRfang = DirectCast(parent, Global.PelsaTix.Hreyfingar).mRfang.TrimEnd(Nothing)
                .mRRN1 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mRRN1
            End With 'MemFileFmt1
        End Sub
        Protected Overrides Sub populateBufferWithFields(ByVal recordFormatName As String, ByVal fields As String())
            With DirectCast(parent, Global.PelsaTix.Hreyfingar)
                With DirectCast(buffer, Global.PelsaTix.MemoryFileBuffers.Hreyfingar_MemFileHreyf).avl
                    Dim j As Integer = 0
                    Do
                        fields(j) = fields(j).ToUpper()
                        j = j + 1
                    Loop Until j >= fields.Length
                    If Array.IndexOf(fields, "MKTAL") >= 0 Then
                        .mKtal = DirectCast(parent, Global.PelsaTix.Hreyfingar).mKtal.TrimEnd(Nothing)
                    End If
                    If Array.IndexOf(fields, "MNAFN") >= 0 Then
                        .mNafn = DirectCast(parent, Global.PelsaTix.Hreyfingar).mNafn.TrimEnd(Nothing)
                    End If
                    If Array.IndexOf(fields, "MHEIM") >= 0 Then
                        .mHeim = DirectCast(parent, Global.PelsaTix.Hreyfingar).mHeim.TrimEnd(Nothing)
                    End If
                    If Array.IndexOf(fields, "MPONR") >= 0 Then
                        .mPonr = DirectCast(parent, Global.PelsaTix.Hreyfingar).mPonr.TrimEnd(Nothing)
                    End If
                    If Array.IndexOf(fields, "MIBUD") >= 0 Then
                        .mIbud = DirectCast(parent, Global.PelsaTix.Hreyfingar).mIbud.TrimEnd(Nothing)
                    End If
                    If Array.IndexOf(fields, "MSVFE") >= 0 Then
                        .mSvfe = DirectCast(parent, Global.PelsaTix.Hreyfingar).mSvfe.TrimEnd(Nothing)
                    End If
                    If Array.IndexOf(fields, "MSTADGR") >= 0 Then
                        .mStadgr = DirectCast(parent, Global.PelsaTix.Hreyfingar).mStadgr.TrimEnd(Nothing)
                    End If
                    If Array.IndexOf(fields, "MSVFV") >= 0 Then
                        .mSvfv = DirectCast(parent, Global.PelsaTix.Hreyfingar).mSvfv.TrimEnd(Nothing)
                    End If
                    If Array.IndexOf(fields, "MBRDAGS") >= 0 Then
                        .mBrdags = DirectCast(parent, Global.PelsaTix.Hreyfingar).mBrdags.TrimEnd(Nothing)
                    End If
                    If Array.IndexOf(fields, "MTEGUND") >= 0 Then
                        .mTegund = DirectCast(parent, Global.PelsaTix.Hreyfingar).mTegund.TrimEnd(Nothing)
                    End If
                    If Array.IndexOf(fields, "MKDAG") >= 0 Then
                        .mKdag = DirectCast(parent, Global.PelsaTix.Hreyfingar).mKdag.TrimEnd(Nothing)
                    End If
                    If Array.IndexOf(fields, "MFJOLSK") >= 0 Then
                        .mFjolsk = DirectCast(parent, Global.PelsaTix.Hreyfingar).mFjolsk.TrimEnd(Nothing)
                    End If
                    If Array.IndexOf(fields, "MKYN") >= 0 Then
                        .mKyn = DirectCast(parent, Global.PelsaTix.Hreyfingar).mKyn.TrimEnd(Nothing)
                    End If
                    If Array.IndexOf(fields, "MRFANG") >= 0 Then
                        .mRfang = DirectCast(parent, Global.PelsaTix.Hreyfingar).mRfang.TrimEnd(Nothing)
                    End If
                    If Array.IndexOf(fields, "MRRN1") >= 0 Then
                        .mRRN1 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mRRN1
                    End If
                End With 'MemFileFmt1
            End With 'parent
        End Sub
        Protected Overrides Sub populateFields()
            With DirectCast(parent, Global.PelsaTix.Hreyfingar)
                With DirectCast(buffer, Global.PelsaTix.MemoryFileBuffers.Hreyfingar_MemFileHreyf).avl
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mKtal = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mKtal, 11)
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mNafn = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mNafn, 31)
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mHeim = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mHeim, 21)
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mPonr = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mPonr, 3)
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mIbud = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mIbud, 6)
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mSvfe = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mSvfe, 4)
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mStadgr = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mStadgr, 9)
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mSvfv = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mSvfv, 4)
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mBrdags = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mBrdags, 10)
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mTegund = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mTegund, 1)
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mKdag = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mKdag, 10)
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mFjolsk = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mFjolsk, 11)
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mKyn = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mKyn, 1)
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mRfang = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mRfang, 2)
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mRRN1 = .mRRN1
                End With 'MemFileFmt1
            End With 'parent
        End Sub
#End Region
    End Class
    Private Class MemfileHreyf2_f
        Inherits ASNA.VisualRPG.Runtime.MemoryFile
        Friend Sub ClearMemFileFmt2(def As Boolean, reinit As Boolean)
            With Me.parent
                If Not def Then
                    If reinit Then
                        'Alternate on formats
                        'Format MemFileFmt2
                    Else
                    End If
                    'Field level initialzition
                End If
                If Not reinit Then
                    'Format MemFileFmt2
                Else
                    .mKtal2 = "           "
                    .mNafn2 = "                               "
                    .mHeim2 = "                     "
                    .mPonr2 = "   "
                    .mIbud2 = "      "
                    .mSvfe2 = "    "
                    .mStadgr2 = "         "
                    .mSvfv2 = "    "
                    .mBrdags2 = "          "
                    .mTegund2 = " "
                    .mKdag2 = "          "
                    .mFjolsk2 = "           "
                    .mKyn2 = " "
                    .mRfang2 = "  "
                    .mRRN2 = 0
                End If
            End With 'parent
        End Sub 'ClearMemFileFmt2
        Private buffer As Global.PelsaTix.MemoryFileBuffers.Hreyfingar_MemfileHreyf2
        Private parent As Global.PelsaTix.Hreyfingar
        Public Sub New(ByVal parent As Global.PelsaTix.Hreyfingar)
            MyBase.New("MemfileHreyf2")
            Me.parent = parent
        End Sub
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New Global.PelsaTix.MemoryFileBuffers.Hreyfingar_MemfileHreyf2
            Return buffer
        End Function
#Region "Support for multiple formats"
        Protected Overrides Sub populateBuffer(ByVal format As String)
            With DirectCast(buffer, Global.PelsaTix.MemoryFileBuffers.Hreyfingar_MemfileHreyf2).avm
                .mKtal2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mKtal2.TrimEnd(Nothing)
                .mNafn2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mNafn2.TrimEnd(Nothing)
                .mHeim2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mHeim2.TrimEnd(Nothing)
                .mPonr2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mPonr2.TrimEnd(Nothing)
                .mIbud2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mIbud2.TrimEnd(Nothing)
                .mSvfe2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mSvfe2.TrimEnd(Nothing)
                .mStadgr2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mStadgr2.TrimEnd(Nothing)
                .mSvfv2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mSvfv2.TrimEnd(Nothing)
                .mBrdags2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mBrdags2.TrimEnd(Nothing)
                .mTegund2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mTegund2.TrimEnd(Nothing)
                .mKdag2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mKdag2.TrimEnd(Nothing)
                .mFjolsk2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mFjolsk2.TrimEnd(Nothing)
                .mKyn2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mKyn2.TrimEnd(Nothing)
                .mRfang2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mRfang2.TrimEnd(Nothing)
                .mRRN2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mRRN2
            End With 'MemFileFmt2
        End Sub
        Protected Overrides Sub populateBufferWithFields(ByVal recordFormatName As String, ByVal fields As String())
            With DirectCast(parent, Global.PelsaTix.Hreyfingar)
                With DirectCast(buffer, Global.PelsaTix.MemoryFileBuffers.Hreyfingar_MemfileHreyf2).avm
                    Dim j As Integer = 0
                    Do
                        fields(j) = fields(j).ToUpper()
                        j = j + 1
                    Loop Until j >= fields.Length
                    If Array.IndexOf(fields, "MKTAL2") >= 0 Then
                        .mKtal2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mKtal2.TrimEnd(Nothing)
                    End If
                    If Array.IndexOf(fields, "MNAFN2") >= 0 Then
                        .mNafn2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mNafn2.TrimEnd(Nothing)
                    End If
                    If Array.IndexOf(fields, "MHEIM2") >= 0 Then
                        .mHeim2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mHeim2.TrimEnd(Nothing)
                    End If
                    If Array.IndexOf(fields, "MPONR2") >= 0 Then
                        .mPonr2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mPonr2.TrimEnd(Nothing)
                    End If
                    If Array.IndexOf(fields, "MIBUD2") >= 0 Then
                        .mIbud2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mIbud2.TrimEnd(Nothing)
                    End If
                    If Array.IndexOf(fields, "MSVFE2") >= 0 Then
                        .mSvfe2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mSvfe2.TrimEnd(Nothing)
                    End If
                    If Array.IndexOf(fields, "MSTADGR2") >= 0 Then
                        .mStadgr2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mStadgr2.TrimEnd(Nothing)
                    End If
                    If Array.IndexOf(fields, "MSVFV2") >= 0 Then
                        .mSvfv2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mSvfv2.TrimEnd(Nothing)
                    End If
                    If Array.IndexOf(fields, "MBRDAGS2") >= 0 Then
                        .mBrdags2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mBrdags2.TrimEnd(Nothing)
                    End If
                    If Array.IndexOf(fields, "MTEGUND2") >= 0 Then
                        .mTegund2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mTegund2.TrimEnd(Nothing)
                    End If
                    If Array.IndexOf(fields, "MKDAG2") >= 0 Then
                        .mKdag2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mKdag2.TrimEnd(Nothing)
                    End If
                    If Array.IndexOf(fields, "MFJOLSK2") >= 0 Then
                        .mFjolsk2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mFjolsk2.TrimEnd(Nothing)
                    End If
                    If Array.IndexOf(fields, "MKYN2") >= 0 Then
                        .mKyn2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mKyn2.TrimEnd(Nothing)
                    End If
                    If Array.IndexOf(fields, "MRFANG2") >= 0 Then
                        .mRfang2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mRfang2.TrimEnd(Nothing)
                    End If
                    If Array.IndexOf(fields, "MRRN2") >= 0 Then
                        .mRRN2 = DirectCast(parent, Global.PelsaTix.Hreyfingar).mRRN2
                    End If
                End With 'MemFileFmt2
            End With 'parent
        End Sub
        Protected Overrides Sub populateFields()
            With DirectCast(parent, Global.PelsaTix.Hreyfingar)
                With DirectCast(buffer, Global.PelsaTix.MemoryFileBuffers.Hreyfingar_MemfileHreyf2).avm
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mKtal2 = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mKtal2, 11)
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mNafn2 = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mNafn2, 31)
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mHeim2 = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mHeim2, 21)
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mPonr2 = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mPonr2, 3)
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mIbud2 = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mIbud2, 6)
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mSvfe2 = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mSvfe2, 4)
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mStadgr2 = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mStadgr2, 9)
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mSvfv2 = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mSvfv2, 4)
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mBrdags2 = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mBrdags2, 10)
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mTegund2 = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mTegund2, 1)
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mKdag2 = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mKdag2, 10)
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mFjolsk2 = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mFjolsk2, 11)
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mKyn2 = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mKyn2, 1)
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mRfang2 = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mRfang2, 2)
                    DirectCast(parent, Global.PelsaTix.Hreyfingar).mRRN2 = .mRRN2
                End With 'MemFileFmt2
            End With 'parent
        End Sub
#End Region
    End Class
End Class
End Namespace
