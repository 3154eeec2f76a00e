' Declares, as one part of the partial class AboutPersonsWorkPage derived from WorkPageFormBase,
' the page's Windows Forms controls as Friend WithEvents fields, plus one private TabPageManager
' reference. The controls form parallel groups keyed by a number suffix: Ken groups 1 and 2 and
' Sek group 5 each pair name, company and address text boxes with reference buttons, and groups 1
' and 5 also have save and clear buttons. Declaring these fields creates no controls, so each one
' stays Nothing until something assigns it.
Namespace WELDATIA
Partial Public Class AboutPersonsWorkPage
    Inherits WorkPageFormBase

    ''' <summary>
    ''' Because it is declared WithEvents, any method of this class with a Handles clause for this
    ''' button receives its events, and assigning a new Button to the field moves those handlers to
    ''' the new instance.
    ''' </summary>
    Friend WithEvents btnKenRef2 As System.Windows.Forms.Button
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents Label157 As System.Windows.Forms.Label
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents Label162 As System.Windows.Forms.Label
    Friend WithEvents Label163 As System.Windows.Forms.Label
    Friend WithEvents Label164 As System.Windows.Forms.Label
    Friend WithEvents Label165 As System.Windows.Forms.Label
    ''' <summary>
    ''' Address boxes are named by group, then position: txtKenAdd_2_3 is group 2 at position 3,
    ''' matching txtKenAdd_1_3 in group 1, so code that handles one group by name must change both
    ''' digits together.
    ''' </summary>
    Friend WithEvents txtKenAdd_2_4 As System.Windows.Forms.TextBox
    Friend WithEvents txtKenAdd_2_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtKenName_2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each _K_ box sits beside a plain box of the same group, as txtKenName_K_2 does with
    ''' txtKenName_2.
    ''' </summary>
    Friend WithEvents txtKenName_K_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtKenComp_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtKenComp_K_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label166 As System.Windows.Forms.Label
    Friend WithEvents Label489 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Panel is a container, so any controls placed in it are moved, hidden and disabled along
    ''' with it.
    ''' </summary>
    Friend WithEvents pnlKen1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Belongs to Ken group 1 by its suffix, like btnKenSave1 and btnKenClear1.
    ''' </summary>
    Friend WithEvents btnDaiKenAddCopy1 As System.Windows.Forms.Button
    Friend WithEvents txtKenAdd_1_2 As System.Windows.Forms.TextBox
    Friend WithEvents btnKenClear1 As System.Windows.Forms.Button
    Friend WithEvents btnKenSave1 As System.Windows.Forms.Button
    Friend WithEvents btnKenRef1 As System.Windows.Forms.Button
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents txtKenAdd_1_4 As System.Windows.Forms.TextBox
    Friend WithEvents txtKenAdd_1_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtKenName_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtKenName_K_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtKenComp_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label155 As System.Windows.Forms.Label
    ''' <summary>
    ''' A TabPage shows on screen only while it is held by a TabControl.
    ''' </summary>
    Friend WithEvents TabFukuSek As System.Windows.Forms.TabPage
    Friend WithEvents pnlFukuSek As System.Windows.Forms.Panel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents txtSekEtc3 As System.Windows.Forms.TextBox
    Friend WithEvents txtSekEtc2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSekEtc1 As System.Windows.Forms.TextBox
    Friend WithEvents lblGaiSekEtc As System.Windows.Forms.Label
    Friend WithEvents lblGaiSek5 As System.Windows.Forms.Label
    ''' <summary>
    ''' The only Sek button here without a group number, unlike btnSekRef5, btnSekSave5 and
    ''' btnSekClear5.
    ''' </summary>
    Friend WithEvents btnAllCopySek As System.Windows.Forms.Button
    Friend WithEvents lblGaiSek4 As System.Windows.Forms.Label
    Friend WithEvents lblGaiSek3 As System.Windows.Forms.Label
    Friend WithEvents lblGaiSek2 As System.Windows.Forms.Label
    Friend WithEvents lblGaiSek1 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label498 As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds Sek group 5, whose address boxes run from _5_2 to _5_4, the same positions as Ken
    ''' group 1.
    ''' </summary>
    Friend WithEvents pnlSek5 As System.Windows.Forms.Panel
    Friend WithEvents btnSekClear5 As System.Windows.Forms.Button
    Friend WithEvents btnSekSave5 As System.Windows.Forms.Button
    Friend WithEvents btnSekRef5 As System.Windows.Forms.Button
    Friend WithEvents Label268 As System.Windows.Forms.Label
    Friend WithEvents Label269 As System.Windows.Forms.Label
    Friend WithEvents Label270 As System.Windows.Forms.Label
    Friend WithEvents Label271 As System.Windows.Forms.Label
    Friend WithEvents txtSekAdd_5_4 As System.Windows.Forms.TextBox
    Friend WithEvents txtSekAdd_5_3 As System.Windows.Forms.TextBox
    Friend WithEvents Label272 As System.Windows.Forms.Label
    Friend WithEvents txtSekAdd_5_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label273 As System.Windows.Forms.Label
    Friend WithEvents Label278 As System.Windows.Forms.Label
    Friend WithEvents txtSekName_5 As System.Windows.Forms.TextBox
    Friend WithEvents Label279 As System.Windows.Forms.Label
    Friend WithEvents txtSekComp_5 As System.Windows.Forms.TextBox
    Friend WithEvents Label280 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents txtComp_K1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This field is private and not WithEvents, so no Handles clause can bind to its events, and
    ''' any member access before it is assigned throws a NullReferenceException.
    ''' </summary>
    Private _tabPageManager As TabPageManager

End Class
End Namespace
