''' <summary>
''' Every value starts with a backslash so it can be added straight onto a folder path that has no
''' trailing separator. For example, "C:\help" &amp; index gives "C:\help\index.html". Path.Combine
''' treats a value with a leading "\" as rooted, so Path.Combine("C:\help", index) returns just
''' "\index.html" and drops the folder.
''' </summary>
Public MustInherit Class HTML_TextFileName
    '***********************************************************************************************
    'css&html
    '***********************************************************************************************

    '*****トップページ****************************************************************************
    Public Const index As String = "\index.html"
    Public Const contents As String = "\contents.css"
    Public Const style As String = "\style.css"
    Public Const contents_tmpl As String = "\contents_tmpl.css"
    Public Const style_tmpl As String = "\style_tmpl.css"
    '*****はじめに********************************************************************************
    Public Const first As String = "\first.html"
    '*****インポート******************************************************************************
    Public Const import As String = "\import.html"
    '*****ラベル**********************************************************************************
    Public Const label As String = "\label.html"
    '*****メンバー********************************************************************************
    Public Const member As String = "\member.html"
    '*****ガイドライン****************************************************************************
    Public Const policy As String = "\policy.html"
    '*****設定************************************************************************************
    Public Const setting As String = "\setting.html"
    '*****使い方**********************************************************************************
    Public Const howtouse As String = "\howtouse.html"
    '*****バックアップ****************************************************************************
    Public Const backup As String = "\backup.html"
    '*****ライセンス*****************************************************************************
    Public Const license As String = "\license.html"
End Class

''' <summary>
''' These are Const, so the compiler copies each value into every place that uses it. If a value
''' changes, any other assembly that reads it must be rebuilt, or it keeps the old file name.
''' MustInherit only stops instances being created; the members are always reached through the class
''' name.
''' </summary>
Public MustInherit Class HTML_BitmapFileName
    '***********************************************************************************************
    'HTML bitmap
    '***********************************************************************************************

    '*****インポート******************************************************************************
    Public Const import_01 As String = "\import-01.png"

    '*****設定************************************************************************************
    '-----"住所"------------------------------------------------------------------------------------
    '-----ボタン画像-------------------------------------------------------------------------------
    Public Const address_address_button_del As String = "\address_button_del.png"
    ''' <summary>
    ''' The address_ prefix only groups the constants under their help page. The file names
    ''' themselves carry no such prefix, so each value has to match the file exactly as it is named.
    ''' </summary>
    Public Const address_address_button_new As String = "\address_button_new.png"
    ''' <summary>
    ''' The three button values share the stem address_button_ and end in del, new and save, so each
    ''' constant name carries address twice: once for its page group and once from the file stem.
    ''' </summary>
    Public Const address_address_button_save As String = "\address_button_save.png"
    '-----設定画面-------------------------------------------------------------------------------
    Public Const address_edit01_50_01 As String = "\edit01_50_01.png"
    ''' <summary>
    ''' The two edit01_50 values differ only in the final _01 and _02. edit02 below is a separate
    ''' file with no _50 part, so each suffix must be kept exactly as written.
    ''' </summary>
    Public Const address_edit01_50_02 As String = "\edit01_50_02.png"
    Public Const address_edit02 As String = "\edit02.png"
    Public Const address_input02_50 As String = "\input02_50.png"
    Public Const address_input02_50_01 As String = "\input02_50_01.png"
    ''' <summary>
    ''' new01_50 and new01_50_02 are two images. Unlike edit01_50_01, the first of this pair has no
    ''' _01 suffix, so the pattern of one pair cannot be assumed for the other.
    ''' </summary>
    Public Const address_new01_50 As String = "\new01_50.png"
    Public Const address_new01_50_02 As String = "\new01_50_02.png"
    Public Const address_new02 As String = "\new02.png"
    ''' <summary>
    ''' private and radio01 are short, generic stems with no page part in the value. The address_
    ''' prefix on the constant is the only thing tying them to this page, so another page using a
    ''' file with the same stem would get an identical value.
    ''' </summary>
    Public Const address_private As String = "\private.png"
    Public Const address_radio01 As String = "\radio01.png"
    ''' <summary>
    ''' The report values keep the segment 1peace exactly as written, leading digit included,
    ''' because it is part of the file name that must be matched.
    ''' </summary>
    Public Const address_report01_1peace As String = "\report01_1peace.png"
    Public Const address_report02_1peace As String = "\report02_1peace.png"

    '*****使い方**********************************************************************************
    '-----hu------------------------------------------------------------------------------
    Public Const howtouse_hu_01 As String = "\hu_01.png"
    ''' <summary>
    ''' The numbers are padded to two digits, so hu_10 sorts after hu_09 in a file listing.
    ''' </summary>
    Public Const howtouse_hu_02 As String = "\hu_02.png"
    ''' <summary>
    ''' hu_01 to hu_10 form an unbroken run of ten values. Each constant is howtouse_ plus the file
    ''' stem; for example, howtouse_hu_07 holds "\hu_07.png".
    ''' </summary>
    Public Const howtouse_hu_03 As String = "\hu_03.png"
    Public Const howtouse_hu_04 As String = "\hu_04.png"
    Public Const howtouse_hu_05 As String = "\hu_05.png"
    Public Const howtouse_hu_06 As String = "\hu_06.png"
    Public Const howtouse_hu_07 As String = "\hu_07.png"
    Public Const howtouse_hu_08 As String = "\hu_08.png"
    Public Const howtouse_hu_09 As String = "\hu_09.png"
    Public Const howtouse_hu_10 As String = "\hu_10.png"
    '-----ns----------------------------------------------------------------------------
    Public Const howtouse_ns_01 As String = "\ns_01.png"
    ''' <summary>
    ''' The ns run goes from 01 to 08 with no gap and shares the howtouse_ group with hu. The stems
    ''' hu and ns are what keep the two sequences from naming the same files.
    ''' </summary>
    Public Const howtouse_ns_02 As String = "\ns_02.png"
    Public Const howtouse_ns_03 As String = "\ns_03.png"
    Public Const howtouse_ns_04 As String = "\ns_04.png"
    Public Const howtouse_ns_05 As String = "\ns_05.png"
    Public Const howtouse_ns_06 As String = "\ns_06.png"
    Public Const howtouse_ns_07 As String = "\ns_07.png"
    Public Const howtouse_ns_08 As String = "\ns_08.png"

    '*****Importページ****************************************************************************
    '-----画像------------------------------------------------------------------------------
    Public Const import_import_01 As String = "\import-01.png"
    ''' <summary>
    ''' The file names use hyphens, but a VB identifier cannot contain one, so the constant names
    ''' use underscores instead. import_import_01 above holds the same value as import_01, so both
    ''' names point to one file, and renaming that file affects both.
    ''' </summary>
    Public Const import_import_02 As String = "\import-02.png"
    ''' <summary>
    ''' This group is not a plain counter. After 04 the numbers go to 07 and 08, then come B_04_06,
    ''' B_end and ex. Each value therefore has to be picked by its own constant and cannot be built
    ''' from an index.
    ''' </summary>
    Public Const import_import_03 As String = "\import-03.png"
    Public Const import_import_04 As String = "\import-04.png"
    Public Const import_import_07 As String = "\import-07.png"
    Public Const import_import_08 As String = "\import-08.png"
    Public Const import_import_B_04_06 As String = "\import-B-04-06.png"
    Public Const import_import_B_end As String = "\import-B-end.png"
    Public Const import_import_ex As String = "\import-ex.png"
    '--------------------------------------------------------------------------
    Public Const import_check_01 As String = "\import_check_01.png"
    ''' <summary>
    ''' These file names use underscores where the group above uses hyphens. The value, not the
    ''' constant name, is what has to match the file.
    ''' </summary>
    Public Const import_check_02 As String = "\import_check_02.png"
    ''' <summary>
    ''' import_check_04 comes straight after import_check_02. As in the hyphen group, the numbers
    ''' here are not contiguous, so the numeric part cannot be computed from a count.
    ''' </summary>
    Public Const import_check_04 As String = "\import_check_04.png"

    '*****ラベルレイアウト*************************************************************************
    '-----ラベル用紙選択-------------------------------------------------------------------------------
    Public Const label_ls00 As String = "\ls00.png"
    '-----A4-------------------------------------------------------------------------------
    Public Const label_ls02_a As String = "\ls02_a.png"
    ''' <summary>
    ''' Each label value is ls, a two-digit number, an underscore and a letter suffix, and the
    ''' constant is label_ plus that stem. For example, label_ls03_e holds "\ls03_e.png".
    ''' </summary>
    Public Const label_ls02_b As String = "\ls02_b.png"
    Public Const label_ls02_c As String = "\ls02_c.png"
    Public Const label_ls03_a As String = "\ls03_a.png"
    Public Const label_ls03_b As String = "\ls03_b.png"
    Public Const label_ls03_c As String = "\ls03_c.png"
    Public Const label_ls03_d As String = "\ls03_d.png"
    Public Const label_ls03_e As String = "\ls03_e.png"
    Public Const label_ls03_f As String = "\ls03_f.png"
    Public Const label_ls03_g As String = "\ls03_g.png"
    Public Const label_ls03_h As String = "\ls03_h.png"
    Public Const label_ls04_a As String = "\ls04_a.png"
    ''' <summary>
    ''' From ls05 the suffixes change from single letters to pairs such as bx and by. They are read
    ''' as written, so ls05_bx and ls05_by are two different files.
    ''' </summary>
    Public Const label_ls05_bx As String = "\ls05_bx.png"
    Public Const label_ls05_by As String = "\ls05_by.png"
    Public Const label_ls06_bx As String = "\ls06_bx.png"
    Public Const label_ls06_by As String = "\ls06_by.png"
    Public Const label_ls07_bx As String = "\ls07_bx.png"
    Public Const label_ls07_by As String = "\ls07_by.png"
    ''' <summary>
    ''' ls07 is the only number here with a third pair suffix, bz, following bx and by.
    ''' </summary>
    Public Const label_ls07_bz As String = "\ls07_bz.png"
    Public Const label_ls08_bx As String = "\ls08_bx.png"
    Public Const label_ls08_by As String = "\ls08_by.png"
    Public Const label_ls09_bx As String = "\ls09_bx.png"
    Public Const label_ls09_by As String = "\ls09_by.png"
    ''' <summary>
    ''' ls09 carries both b and c pairs, which gives four values for one number: bx, by, cx and cy.
    ''' </summary>
    Public Const label_ls09_cx As String = "\ls09_cx.png"
    Public Const label_ls09_cy As String = "\ls09_cy.png"
    Public Const label_ls10_bx As String = "\ls10_bx.png"
    Public Const label_ls10_by As String = "\ls10_by.png"
    Public Const label_ls11_bx As String = "\ls11_bx.png"
    Public Const label_ls11_by As String = "\ls11_by.png"
    Public Const label_ls12_bx As String = "\ls12_bx.png"
    Public Const label_ls12_by As String = "\ls12_by.png"
    ''' <summary>
    ''' At ls13 the suffixes return to single letters, a to f here, and stay single letters through
    ''' ls49.
    ''' </summary>
    Public Const label_ls13_a As String = "\ls13_a.png"
    Public Const label_ls13_b As String = "\ls13_b.png"
    Public Const label_ls13_c As String = "\ls13_c.png"
    Public Const label_ls13_d As String = "\ls13_d.png"
    Public Const label_ls13_e As String = "\ls13_e.png"
    Public Const label_ls13_f As String = "\ls13_f.png"
    Public Const label_ls15_a As String = "\ls15_a.png"
    Public Const label_ls16_a As String = "\ls16_a.png"
    Public Const label_ls16_b As String = "\ls16_b.png"
    Public Const label_ls17_a As String = "\ls17_a.png"
    Public Const label_ls17_b As String = "\ls17_b.png"
    Public Const label_ls17_c As String = "\ls17_c.png"
    Public Const label_ls17_d As String = "\ls17_d.png"
    Public Const label_ls18_a As String = "\ls18_a.png"
    Public Const label_ls19_a As String = "\ls19_a.png"
    Public Const label_ls21_a As String = "\ls21_a.png"
    Public Const label_ls21_b As String = "\ls21_b.png"
    Public Const label_ls21_c As String = "\ls21_c.png"
    Public Const label_ls22_a As String = "\ls22_a.png"
    Public Const label_ls23_a As String = "\ls23_a.png"
    Public Const label_ls25_a As String = "\ls25_a.png"
    Public Const label_ls26_a As String = "\ls26_a.png"
    Public Const label_ls26_b As String = "\ls26_b.png"
    Public Const label_ls27_a As String = "\ls27_a.png"
    Public Const label_ls27_b As String = "\ls27_b.png"
    Public Const label_ls27_c As String = "\ls27_c.png"
    Public Const label_ls28_a As String = "\ls28_a.png"
    Public Const label_ls28_b As String = "\ls28_b.png"
    Public Const label_ls29_a As String = "\ls29_a.png"
    Public Const label_ls29_b As String = "\ls29_b.png"
    Public Const label_ls30_a As String = "\ls30_a.png"
    Public Const label_ls31_a As String = "\ls31_a.png"
    Public Const label_ls31_b As String = "\ls31_b.png"
    Public Const label_ls32_a As String = "\ls32_a.png"
    Public Const label_ls32_b As String = "\ls32_b.png"
    ''' <summary>
    ''' The numbers jump in several places: ls00 is followed by ls02, ls32 by ls34 and ls43 by ls48.
    ''' Like the import group, these values cannot be produced by counting up from ls00.
    ''' </summary>
    Public Const label_ls34_a As String = "\ls34_a.png"
    Public Const label_ls34_b As String = "\ls34_b.png"
    Public Const label_ls35_a As String = "\ls35_a.png"
    Public Const label_ls35_b As String = "\ls35_b.png"
    Public Const label_ls36_a As String = "\ls36_a.png"
    Public Const label_ls36_b As String = "\ls36_b.png"
    Public Const label_ls37_a As String = "\ls37_a.png"
    Public Const label_ls37_b As String = "\ls37_b.png"
    Public Const label_ls38_a As String = "\ls38_a.png"
    Public Const label_ls38_b As String = "\ls38_b.png"
    Public Const label_ls38_c As String = "\ls38_c.png"
    Public Const label_ls39_a As String = "\ls39_a.png"
    Public Const label_ls39_b As String = "\ls39_b.png"
    Public Const label_ls39_c As String = "\ls39_c.png"
    Public Const label_ls40_a As String = "\ls40_a.png"
    Public Const label_ls41_a As String = "\ls41_a.png"
    Public Const label_ls42_a As String = "\ls42_a.png"
    Public Const label_ls42_b As String = "\ls42_b.png"
    Public Const label_ls43_a As String = "\ls43_a.png"
    Public Const label_ls43_b As String = "\ls43_b.png"
    Public Const label_ls43_c As String = "\ls43_c.png"
    Public Const label_ls48_a As String = "\ls48_a.png"
    Public Const label_ls48_b As String = "\ls48_b.png"
    Public Const label_ls48_c As String = "\ls48_c.png"
    Public Const label_ls48_d As String = "\ls48_d.png"
    Public Const label_ls49_a As String = "\ls49_a.png"
    Public Const label_ls49_b As String = "\ls49_b.png"
    Public Const label_ls49_c As String = "\ls49_c.png"
    ''' <summary>
    ''' ls49_d closes the numbered run. ls00 above it has its own heading and is the only label
    ''' value with no letter suffix.
    ''' </summary>
    Public Const label_ls49_d As String = "\ls49_d.png"
    '-----ラベル用紙区分-------------------------------------------------------------------------------
    Public Const label_left As String = "\left.png"
    ''' <summary>
    ''' left, right and senter are bare stems with no ls part. They are separate from the numbered
    ''' layout images even though they share the label_ group.
    ''' </summary>
    Public Const label_right As String = "\right.png"
    ''' <summary>
    ''' The value is spelled senter and must match the image file letter for letter. Changing the
    ''' spelling in only the constant or only the file would break the link between them.
    ''' </summary>
    Public Const label_senter As String = "\senter.png"
    '-----A4用紙-----------------------------------------------------------------------------------
    Public Const paper_button01 As String = "\button01.png"
    ''' <summary>
    ''' The paper_ prefix appears only in the constant names, not in the values. button01 to
    ''' button03 differ from the address_button_ files because their stems differ.
    ''' </summary>
    Public Const paper_button02 As String = "\button02.png"
    Public Const paper_button03 As String = "\button03.png"
    Public Const paper_custom02_50 As String = "\custom02_50.png"
    Public Const paper_custom03_50 As String = "\custom03_50.png"
    ''' <summary>
    ''' custom05 and custom05_50 are two separate files. Wherever a stem appears both with and
    ''' without _50, dropping the suffix points to a different image.
    ''' </summary>
    Public Const paper_custom05 As String = "\custom05.png"
    Public Const paper_custom05_50 As String = "\custom05_50.png"
    Public Const paper_custom06 As String = "\custom06.png"
    ''' <summary>
    ''' custom_edit02 and the address group's edit02 both end in edit02 but have different stems, so
    ''' they name different files.
    ''' </summary>
    Public Const paper_custom_edit02 As String = "\custom_edit02.png"
    Public Const paper_maker01_50 As String = "\maker01_50.png"
    Public Const paper_setting01_50 As String = "\setting01_50.png"
    ''' <summary>
    ''' slider04_50 and slider05 follow the same split, one with the _50 segment and one without,
    ''' and each has to be matched exactly.
    ''' </summary>
    Public Const paper_slider04_50 As String = "\slider04_50.png"
    Public Const paper_slider05 As String = "\slider05.png"

    '*****バックアップ****************************************************************************
    Public Const backup_bb_01 As String = "\bb_01.png"
    ''' <summary>
    ''' The backup group holds two runs: bb_01 to bb_04 and br_01 to br_05. The second letter of the
    ''' stem is what separates them.
    ''' </summary>
    Public Const backup_bb_02 As String = "\bb_02.png"
    Public Const backup_bb_03 As String = "\bb_03.png"
    Public Const backup_bb_04 As String = "\bb_04.png"
    ''' <summary>
    ''' br_01 starts its own count at 01, so bb_01 and br_01 are different files even though they
    ''' share a number.
    ''' </summary>
    Public Const backup_br_01 As String = "\br_01.png"
    Public Const backup_br_02 As String = "\br_02.png"
    Public Const backup_br_03 As String = "\br_03.png"
    Public Const backup_br_04 As String = "\br_04.png"
    Public Const backup_br_05 As String = "\br_05.png"

    '*****ライセンス***********************************************************************************
    Public Const license_li_01 As String = "\li_01.png"
    ''' <summary>
    ''' The license images run from li_01 to li_05 without a gap. Each constant is license_ plus the
    ''' stem, following the same naming rule as the other page groups.
    ''' </summary>
    Public Const license_li_02 As String = "\li_02.png"
    Public Const license_li_03 As String = "\li_03.png"
    Public Const license_li_04 As String = "\li_04.png"
    Public Const license_li_05 As String = "\li_05.png"
End Class
