Namespace WELDATIA
Partial Class AboutPersonsWorkPageOld
    Inherits WorkPageFormBase

    Friend WithEvents cmbKanriAdd_1_1 As ComboBoxEx
    Friend WithEvents txtKanriZip_1 As MaskedTextBoxEx
    Friend WithEvents cmbSekouKyoka_5 As ComboBoxEx
    Friend WithEvents txtSekouTel_5 As TextBoxTelEx
    Friend WithEvents cmbSekouAdd_5_1 As ComboBoxEx
    Friend WithEvents txtSekouZip_5 As MaskedTextBoxEx
    Friend WithEvents cmbSekouKyoka_4 As ComboBoxEx
    Friend WithEvents txtSekouTel_4 As TextBoxTelEx
    Friend WithEvents cmbSekouAdd_4_1 As ComboBoxEx
    Friend WithEvents txtSekouZip_4 As MaskedTextBoxEx
    Friend WithEvents cmbSekouKyoka_3 As ComboBoxEx
    Friend WithEvents txtSekouTel_3 As TextBoxTelEx
    Friend WithEvents cmbSekouAdd_3_1 As ComboBoxEx
    Friend WithEvents txtSekouZip_3 As MaskedTextBoxEx
    Friend WithEvents cmbSekouKyoka_2 As ComboBoxEx
    Friend WithEvents txtSekouTel_2 As TextBoxTelEx
    Friend WithEvents cmbSekouAdd_2_1 As ComboBoxEx
    Friend WithEvents txtSekouZip_2 As MaskedTextBoxEx
    Friend WithEvents cmbSekouKyoka_1 As ComboBoxEx
    Friend WithEvents txtSekouTel_1 As TextBoxTelEx
    Friend WithEvents cmbSekouAdd_1_1 As ComboBoxEx
    Friend WithEvents txtSekouZip_1 As MaskedTextBoxEx

    Friend WithEvents txtIraTel_5 As TextBoxTelEx
    Friend WithEvents cmbIraAdd_5_1 As ComboBoxEx
    Friend WithEvents txtIraZip_5 As MaskedTextBoxEx


    Friend WithEvents txtIraTel_4 As TextBoxTelEx
    Friend WithEvents cmbIraAdd_4_1 As ComboBoxEx
    Friend WithEvents txtIraZip_4 As MaskedTextBoxEx

    Friend WithEvents txtIraTel_3 As TextBoxTelEx
    Friend WithEvents cmbIraAdd_3_1 As ComboBoxEx
    Friend WithEvents txtIraZip_3 As MaskedTextBoxEx


    Friend WithEvents txtIraTel_2 As TextBoxTelEx
    Friend WithEvents cmbIraAdd_2_1 As ComboBoxEx
    Friend WithEvents txtIraZip_2 As MaskedTextBoxEx


    Friend WithEvents txtIraTel_1 As TextBoxTelEx
    Friend WithEvents cmbIraAdd_1_1 As ComboBoxEx
    Friend WithEvents txtIraZip_1 As MaskedTextBoxEx

    Friend WithEvents txtIraComp_K_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtKenComp_K_1 As System.Windows.Forms.TextBox
    Friend WithEvents _select_1 As System.Windows.Forms.CheckBox
    Friend WithEvents _select_4 As System.Windows.Forms.CheckBox
    Friend WithEvents _select_3 As System.Windows.Forms.CheckBox
    Friend WithEvents _select_2 As System.Windows.Forms.CheckBox
    Friend WithEvents _iraSel5 As System.Windows.Forms.CheckBox
    Friend WithEvents _iraSel4 As System.Windows.Forms.CheckBox
    Friend WithEvents _iraSel3 As System.Windows.Forms.CheckBox
    Friend WithEvents _iraSel2 As System.Windows.Forms.CheckBox
    Friend WithEvents _iraSel1 As System.Windows.Forms.CheckBox
    Friend WithEvents btnShinAddCopy4 As System.Windows.Forms.Button
    Friend WithEvents btnShinAddCopy3 As System.Windows.Forms.Button
    Friend WithEvents btnShinAddCopy2 As System.Windows.Forms.Button
    Friend WithEvents btnShinAddCopy1 As System.Windows.Forms.Button
    Friend WithEvents btnIraAddCopy5 As System.Windows.Forms.Button
    Friend WithEvents btnIraAddCopy4 As System.Windows.Forms.Button
    Friend WithEvents btnIraAddCopy3 As System.Windows.Forms.Button
    Friend WithEvents btnIraAddCopy2 As System.Windows.Forms.Button
    Friend WithEvents btnIraAddCopy1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlKouzi As System.Windows.Forms.Panel
    Friend WithEvents cmbKyoka_K1 As ComboBoxEx
    Friend WithEvents txtTel_K1 As TextBoxTelEx
    Friend WithEvents cmbAdd_K1_1 As ComboBoxEx
    Friend WithEvents txtZip_K1 As MaskedTextBoxEx
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents txtAdd_K1_4 As System.Windows.Forms.TextBox
End Class
End Namespace
