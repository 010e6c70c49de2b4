Partial Class ColoriNew
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents _Colori_127 As System.Windows.Forms.Button
	Public WithEvents _Colori_128 As System.Windows.Forms.Button
	Public WithEvents _Colori_129 As System.Windows.Forms.Button
	Public WithEvents _Grigio_12 As System.Windows.Forms.Button
	Public WithEvents _Colori_130 As System.Windows.Forms.Button
	Public WithEvents _Colori_131 As System.Windows.Forms.Button
	Public WithEvents _Colori_132 As System.Windows.Forms.Button
	Public WithEvents _Colori_133 As System.Windows.Forms.Button
	Public WithEvents _Colori_134 As System.Windows.Forms.Button
	Public WithEvents _Colori_135 As System.Windows.Forms.Button
	Public WithEvents _Colori_136 As System.Windows.Forms.Button
	Public WithEvents _Colori_137 As System.Windows.Forms.Button
	Public WithEvents _Colori_138 As System.Windows.Forms.Button
	Public WithEvents _Colori_139 As System.Windows.Forms.Button
	Public WithEvents _Grigio_13 As System.Windows.Forms.Button
	Public WithEvents _Colori_140 As System.Windows.Forms.Button
	Public WithEvents _Colori_141 As System.Windows.Forms.Button
	Public WithEvents _Colori_142 As System.Windows.Forms.Button
	Public WithEvents _Colori_143 As System.Windows.Forms.Button
	Public WithEvents _Colori_144 As System.Windows.Forms.Button
	Public WithEvents _Colori_145 As System.Windows.Forms.Button
	Public WithEvents _Colori_146 As System.Windows.Forms.Button
	Public WithEvents _Colori_147 As System.Windows.Forms.Button
	Public WithEvents _Colori_148 As System.Windows.Forms.Button
	Public WithEvents _Colori_149 As System.Windows.Forms.Button
	Public WithEvents _Grigio_14 As System.Windows.Forms.Button
	Public WithEvents _Colori_150 As System.Windows.Forms.Button
	Public WithEvents _Colori_151 As System.Windows.Forms.Button
	Public WithEvents _Colori_152 As System.Windows.Forms.Button
	Public WithEvents _Colori_153 As System.Windows.Forms.Button
	Public WithEvents _Colori_154 As System.Windows.Forms.Button
	Public WithEvents _Colori_155 As System.Windows.Forms.Button
	Public WithEvents _Colori_156 As System.Windows.Forms.Button
	Public WithEvents _Colori_157 As System.Windows.Forms.Button
	Public WithEvents _Colori_158 As System.Windows.Forms.Button
	Public WithEvents _Colori_159 As System.Windows.Forms.Button
	Public WithEvents _Grigio_15 As System.Windows.Forms.Button
	Public WithEvents _Colori_160 As System.Windows.Forms.Button
	Public WithEvents _Colori_161 As System.Windows.Forms.Button
	Public WithEvents _Colori_162 As System.Windows.Forms.Button
	Public WithEvents _Colori_163 As System.Windows.Forms.Button
	Public WithEvents _Colori_164 As System.Windows.Forms.Button
	Public WithEvents _Colori_165 As System.Windows.Forms.Button
	Public WithEvents _Colori_166 As System.Windows.Forms.Button
	Public WithEvents _Colori_167 As System.Windows.Forms.Button
	Public WithEvents _Colori_168 As System.Windows.Forms.Button
	Public WithEvents _Colori_169 As System.Windows.Forms.Button
	Public WithEvents _Grigio_16 As System.Windows.Forms.Button
	Public WithEvents _Colori_170 As System.Windows.Forms.Button
	Public WithEvents _Colori_171 As System.Windows.Forms.Button
#End Region 
End Class
