Partial Class ColoriNew
    Inherits System.Windows.Forms.Form
#Region "Codice generato da Progettazione Windows Form "

    Public WithEvents _Colori_36 As System.Windows.Forms.Button
    Public WithEvents _Colori_37 As System.Windows.Forms.Button
    Public WithEvents _Colori_38 As System.Windows.Forms.Button
    Public WithEvents _Colori_39 As System.Windows.Forms.Button
    Public WithEvents _Grigio_3 As System.Windows.Forms.Button
    Public WithEvents _Colori_40 As System.Windows.Forms.Button
    Public WithEvents _Colori_41 As System.Windows.Forms.Button
    Public WithEvents _Colori_42 As System.Windows.Forms.Button
    Public WithEvents _Colori_43 As System.Windows.Forms.Button
    Public WithEvents _Colori_44 As System.Windows.Forms.Button
    Public WithEvents _Colori_45 As System.Windows.Forms.Button
    Public WithEvents _Colori_46 As System.Windows.Forms.Button
    Public WithEvents _Colori_47 As System.Windows.Forms.Button
    Public WithEvents _Colori_48 As System.Windows.Forms.Button
    Public WithEvents _Colori_49 As System.Windows.Forms.Button
    Public WithEvents _Grigio_4 As System.Windows.Forms.Button
    Public WithEvents _Colori_50 As System.Windows.Forms.Button
    Public WithEvents _Colori_51 As System.Windows.Forms.Button
    Public WithEvents _Colori_52 As System.Windows.Forms.Button
    Public WithEvents _Colori_53 As System.Windows.Forms.Button
    Public WithEvents _Colori_54 As System.Windows.Forms.Button
    Public WithEvents _Colori_55 As System.Windows.Forms.Button
    Public WithEvents _Colori_56 As System.Windows.Forms.Button
    Public WithEvents _Colori_57 As System.Windows.Forms.Button
    Public WithEvents _Colori_58 As System.Windows.Forms.Button
    Public WithEvents _Colori_59 As System.Windows.Forms.Button
    Public WithEvents _Grigio_5 As System.Windows.Forms.Button
    Public WithEvents _Colori_60 As System.Windows.Forms.Button
    Public WithEvents _Colori_61 As System.Windows.Forms.Button
    Public WithEvents _Colori_62 As System.Windows.Forms.Button
    Public WithEvents _Colori_63 As System.Windows.Forms.Button
    Public WithEvents _Colori_64 As System.Windows.Forms.Button
    Public WithEvents _Colori_65 As System.Windows.Forms.Button
    Public WithEvents _Colori_66 As System.Windows.Forms.Button
    Public WithEvents _Colori_67 As System.Windows.Forms.Button
    Public WithEvents _Colori_68 As System.Windows.Forms.Button
    Public WithEvents _Colori_69 As System.Windows.Forms.Button
    Public WithEvents _Grigio_6 As System.Windows.Forms.Button
    Public WithEvents _Colori_70 As System.Windows.Forms.Button
    Public WithEvents _Colori_71 As System.Windows.Forms.Button
    Public WithEvents _Colori_72 As System.Windows.Forms.Button
    Public WithEvents _Colori_73 As System.Windows.Forms.Button
    Public WithEvents _Colori_74 As System.Windows.Forms.Button
    Public WithEvents _Colori_75 As System.Windows.Forms.Button
    Public WithEvents _Colori_76 As System.Windows.Forms.Button
    Public WithEvents _Colori_77 As System.Windows.Forms.Button
    Public WithEvents _Colori_78 As System.Windows.Forms.Button
    Public WithEvents _Colori_79 As System.Windows.Forms.Button
    Public WithEvents _Grigio_7 As System.Windows.Forms.Button
    Public WithEvents _Colori_80 As System.Windows.Forms.Button
#End Region 
End Class
