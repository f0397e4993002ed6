' Sets up the add/modify form for a project category when it loads. It fills entries 0 to 93 of a
' group of parallel arrays, where one index describes one field across all of them: database
' column, caption, data type, control kind and default value for a new record. It also sets text
' box length limits and, when NB_ComboBox is positive, fills combo boxes from database tables.
' Once those arrays are filled it calls FillListeControles, FillLblAff_Feuille and
' LoadDataFeuille. It then ties each checkbox ChkBox34 to ChkBox63 to the text box thirty
' positions further on, and ChkBoxClick keeps that pairing in step on each click: checked enables
' the text box, unchecked disables and empties it.
Imports brasavelLabel.brasavelLabel
Imports TenTec.Windows.iGridLib
Imports DevExpress.Utils
Partial Public Class Frm_TypeProjetsAjoutModif
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once as the form's Load handler. The order matters. The field arrays are sized and
    ''' filled first, then the combo boxes are filled from them. The helper calls come next. The
    ''' checkbox pairing comes last, so it reads the Checked state the boxes hold after
    ''' LoadDataFeuille.
    ''' </summary>
    Private Sub Frm_GabaritAjoutModif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i, j As Integer

        ' Holds the combo box query. It starts empty. If no row of sChampsComboBox names the
        ' current field, it keeps whatever query it last held.
        Dim sSQLCmd As String = ""

        ' Every array below is indexed by field position. The assignments that follow reach index
        ' 93, so NB_ChampsEditable must be at least 94 or they throw an IndexOutOfRangeException.
        ReDim sChampsEditable(NB_ChampsEditable - 1)
        ReDim sTitreChampsEditable(NB_ChampsEditable - 1)
        ReDim sTypeChampsEditable(NB_ChampsEditable - 1)
        ReDim sTypeControleChampsEditable(NB_ChampsEditable - 1)
        ' Sized here but not filled in this method, unlike the other field arrays.
        ReDim sValEnCoursChampsEditable(NB_ChampsEditable - 1)
        ReDim sValAjoutParDefautChampsEditable(NB_ChampsEditable - 1)

        ' ReDim with an upper bound of -1 gives zero-length arrays, so any loop over these arrays
        ' runs no iterations until they are grown.
        ReDim sNomChampsSpeciaux(-1)
        ReDim sValChampsSpeciaux(-1)
        ReDim sTypeChampsSpeciaux(-1)

        ' Two columns per combo box row: column 0 holds a table name (or a column list in
        ' sChampsComboBox), and column 1 holds, as text, the index of the field that the combo box
        ' serves.
        ReDim sTableComboBox(NB_ComboBox - 1, 1)
        ReDim sChampsComboBox(NB_ComboBox - 1, 1)

        ' Called before the ComboBoxes, CasesACocher and CasesTexte collections are walked further
        ' down.
        FillListeControles()

        Me.Text = ml_string(293, "Ajout/modification catégorie de projet")

        ' A text box number equals the field's index in sChampsEditable, the same numbering the
        ' checkbox pairing at the end relies on. Box 0 (tpDescrAbr) gets 2 characters, matching
        ' its caption.
        Txt_Feuille0.MaxLength = 2
        ' 25 characters for the description field (index 1).
        Txt_Feuille1.MaxLength = 25
        ' 500 characters for the note field (index 2).
        Txt_Feuille2.MaxLength = 500
        ' Boxes 3 to 32 hold the thirty code descriptions at 50 characters each. Boxes 64 to 93
        ' get no MaxLength here.
        Txt_Feuille3.MaxLength = 50
        Txt_Feuille4.MaxLength = 50
        Txt_Feuille5.MaxLength = 50
        Txt_Feuille6.MaxLength = 50
        Txt_Feuille7.MaxLength = 50
        Txt_Feuille8.MaxLength = 50
        Txt_Feuille9.MaxLength = 50
        Txt_Feuille10.MaxLength = 50
        Txt_Feuille11.MaxLength = 50
        Txt_Feuille12.MaxLength = 50
        Txt_Feuille13.MaxLength = 50
        Txt_Feuille14.MaxLength = 50
        Txt_Feuille15.MaxLength = 50
        Txt_Feuille16.MaxLength = 50
        Txt_Feuille17.MaxLength = 50
        Txt_Feuille18.MaxLength = 50
        Txt_Feuille19.MaxLength = 50
        Txt_Feuille20.MaxLength = 50
        Txt_Feuille21.MaxLength = 50
        Txt_Feuille22.MaxLength = 50
        Txt_Feuille23.MaxLength = 50
        Txt_Feuille24.MaxLength = 50
        Txt_Feuille25.MaxLength = 50
        Txt_Feuille26.MaxLength = 50
        Txt_Feuille27.MaxLength = 50
        Txt_Feuille28.MaxLength = 50
        Txt_Feuille29.MaxLength = 50
        Txt_Feuille30.MaxLength = 50
        Txt_Feuille31.MaxLength = 50
        Txt_Feuille32.MaxLength = 50

        ' Field layout used by every array: 0 to 2 are the short description, description and
        ' note; 3 to 32 are code descriptions 0 to 29; 33 is tpCodeActif; 34 to 63 are the
        ' Facturable flags; 64 to 93 are the TauxFacturation values. Code k sits at 3+k, 34+k and
        ' 64+k, so code 5 uses indices 8, 39 and 69.
        sChampsEditable(0) = "tpDescrAbr"
        sChampsEditable(1) = "tpDescription"
        sChampsEditable(2) = "tpNote"
        sChampsEditable(3) = "tpDescrCode0"
        sChampsEditable(4) = "tpDescrCode1"
        sChampsEditable(5) = "tpDescrCode2"
        sChampsEditable(6) = "tpDescrCode3"
        sChampsEditable(7) = "tpDescrCode4"
        sChampsEditable(8) = "tpDescrCode5"
        sChampsEditable(9) = "tpDescrCode6"
        sChampsEditable(10) = "tpDescrCode7"
        sChampsEditable(11) = "tpDescrCode8"
        sChampsEditable(12) = "tpDescrCode9"
        sChampsEditable(13) = "tpDescrCode10"
        sChampsEditable(14) = "tpDescrCode11"
        sChampsEditable(15) = "tpDescrCode12"
        sChampsEditable(16) = "tpDescrCode13"
        sChampsEditable(17) = "tpDescrCode14"
        sChampsEditable(18) = "tpDescrCode15"
        sChampsEditable(19) = "tpDescrCode16"
        sChampsEditable(20) = "tpDescrCode17"
        sChampsEditable(21) = "tpDescrCode18"
        sChampsEditable(22) = "tpDescrCode19"
        sChampsEditable(23) = "tpDescrCode20"
        sChampsEditable(24) = "tpDescrCode21"
        sChampsEditable(25) = "tpDescrCode22"
        sChampsEditable(26) = "tpDescrCode23"
        sChampsEditable(27) = "tpDescrCode24"
        sChampsEditable(28) = "tpDescrCode25"
        sChampsEditable(29) = "tpDescrCode26"
        sChampsEditable(30) = "tpDescrCode27"
        sChampsEditable(31) = "tpDescrCode28"
        sChampsEditable(32) = "tpDescrCode29"
        sChampsEditable(33) = "tpCodeActif"
        sChampsEditable(34) = "tpCode0Facturable"
        sChampsEditable(35) = "tpCode1Facturable"
        sChampsEditable(36) = "tpCode2Facturable"
        sChampsEditable(37) = "tpCode3Facturable"
        sChampsEditable(38) = "tpCode4Facturable"
        sChampsEditable(39) = "tpCode5Facturable"
        sChampsEditable(40) = "tpCode6Facturable"
        sChampsEditable(41) = "tpCode7Facturable"
        sChampsEditable(42) = "tpCode8Facturable"
        sChampsEditable(43) = "tpCode9Facturable"
        sChampsEditable(44) = "tpCode10Facturable"
        sChampsEditable(45) = "tpCode11Facturable"
        sChampsEditable(46) = "tpCode12Facturable"
        sChampsEditable(47) = "tpCode13Facturable"
        sChampsEditable(48) = "tpCode14Facturable"
        sChampsEditable(49) = "tpCode15Facturable"
        sChampsEditable(50) = "tpCode16Facturable"
        sChampsEditable(51) = "tpCode17Facturable"
        sChampsEditable(52) = "tpCode18Facturable"
        sChampsEditable(53) = "tpCode19Facturable"
        sChampsEditable(54) = "tpCode20Facturable"
        sChampsEditable(55) = "tpCode21Facturable"
        sChampsEditable(56) = "tpCode22Facturable"
        sChampsEditable(57) = "tpCode23Facturable"
        sChampsEditable(58) = "tpCode24Facturable"
        sChampsEditable(59) = "tpCode25Facturable"
        sChampsEditable(60) = "tpCode26Facturable"
        sChampsEditable(61) = "tpCode27Facturable"
        sChampsEditable(62) = "tpCode28Facturable"
        sChampsEditable(63) = "tpCode29Facturable"
        sChampsEditable(64) = "tpCode0TauxFacturation"
        sChampsEditable(65) = "tpCode1TauxFacturation"
        sChampsEditable(66) = "tpCode2TauxFacturation"
        sChampsEditable(67) = "tpCode3TauxFacturation"
        sChampsEditable(68) = "tpCode4TauxFacturation"
        sChampsEditable(69) = "tpCode5TauxFacturation"
        sChampsEditable(70) = "tpCode6TauxFacturation"
        sChampsEditable(71) = "tpCode7TauxFacturation"
        sChampsEditable(72) = "tpCode8TauxFacturation"
        sChampsEditable(73) = "tpCode9TauxFacturation"
        sChampsEditable(74) = "tpCode10TauxFacturation"
        sChampsEditable(75) = "tpCode11TauxFacturation"
        sChampsEditable(76) = "tpCode12TauxFacturation"
        sChampsEditable(77) = "tpCode13TauxFacturation"
        sChampsEditable(78) = "tpCode14TauxFacturation"
        sChampsEditable(79) = "tpCode15TauxFacturation"
        sChampsEditable(80) = "tpCode16TauxFacturation"
        sChampsEditable(81) = "tpCode17TauxFacturation"
        sChampsEditable(82) = "tpCode18TauxFacturation"
        sChampsEditable(83) = "tpCode19TauxFacturation"
        sChampsEditable(84) = "tpCode20TauxFacturation"
        sChampsEditable(85) = "tpCode21TauxFacturation"
        sChampsEditable(86) = "tpCode22TauxFacturation"
        sChampsEditable(87) = "tpCode23TauxFacturation"
        sChampsEditable(88) = "tpCode24TauxFacturation"
        sChampsEditable(89) = "tpCode25TauxFacturation"
        sChampsEditable(90) = "tpCode26TauxFacturation"
        sChampsEditable(91) = "tpCode27TauxFacturation"
        sChampsEditable(92) = "tpCode28TauxFacturation"
        sChampsEditable(93) = "tpCode29TauxFacturation"

        ' Captions are set only for indices 0 to 33. Entries 34 to 93 stay Nothing in this method.
        sTitreChampsEditable(0) = ml_string(261, "Description abrégée (2 charactères max.) :")
        sTitreChampsEditable(1) = ml_string(262, "Description (1 ou 2 mots) :")
        sTitreChampsEditable(2) = ml_string(157, "Note :")
        ' The code captions count from 1, so index 3, which holds tpDescrCode0, is shown as "1 :",
        ' and index 32 (tpDescrCode29) as "30 :".
        sTitreChampsEditable(3) = "1 :"
        sTitreChampsEditable(4) = "2 :"
        sTitreChampsEditable(5) = "3 :"
        sTitreChampsEditable(6) = "4 :"
        sTitreChampsEditable(7) = "5 :"
        sTitreChampsEditable(8) = "6 :"
        sTitreChampsEditable(9) = "7 :"
        sTitreChampsEditable(10) = "8 :"
        sTitreChampsEditable(11) = "9 :"
        sTitreChampsEditable(12) = "10 :"
        sTitreChampsEditable(13) = "11 :"
        sTitreChampsEditable(14) = "12 :"
        sTitreChampsEditable(15) = "13 :"
        sTitreChampsEditable(16) = "14 :"
        sTitreChampsEditable(17) = "15 :"
        sTitreChampsEditable(18) = "16 :"
        sTitreChampsEditable(19) = "17 :"
        sTitreChampsEditable(20) = "18 :"
        sTitreChampsEditable(21) = "19 :"
        sTitreChampsEditable(22) = "20 :"
        sTitreChampsEditable(23) = "21 :"
        sTitreChampsEditable(24) = "22 :"
        sTitreChampsEditable(25) = "23 :"
        sTitreChampsEditable(26) = "24 :"
        sTitreChampsEditable(27) = "25 :"
        sTitreChampsEditable(28) = "26 :"
        sTitreChampsEditable(29) = "27 :"
        sTitreChampsEditable(30) = "28 :"
        sTitreChampsEditable(31) = "29 :"
        sTitreChampsEditable(32) = "30 :"

        ' The caption for the single tpCodeActif checkbox.
        sTitreChampsEditable(33) = ml_string(294, "Activer les codes d'activités")

        ' Data type per field: "texte" for the three general fields and the thirty code
        ' descriptions.
        sTypeChampsEditable(0) = "texte"
        sTypeChampsEditable(1) = "texte"
        sTypeChampsEditable(2) = "texte"
        sTypeChampsEditable(3) = "texte"
        sTypeChampsEditable(4) = "texte"
        sTypeChampsEditable(5) = "texte"
        sTypeChampsEditable(6) = "texte"
        sTypeChampsEditable(7) = "texte"
        sTypeChampsEditable(8) = "texte"
        sTypeChampsEditable(9) = "texte"
        sTypeChampsEditable(10) = "texte"
        sTypeChampsEditable(11) = "texte"
        sTypeChampsEditable(12) = "texte"
        sTypeChampsEditable(13) = "texte"
        sTypeChampsEditable(14) = "texte"
        sTypeChampsEditable(15) = "texte"
        sTypeChampsEditable(16) = "texte"
        sTypeChampsEditable(17) = "texte"
        sTypeChampsEditable(18) = "texte"
        sTypeChampsEditable(19) = "texte"
        sTypeChampsEditable(20) = "texte"
        sTypeChampsEditable(21) = "texte"
        sTypeChampsEditable(22) = "texte"
        sTypeChampsEditable(23) = "texte"
        sTypeChampsEditable(24) = "texte"
        sTypeChampsEditable(25) = "texte"
        sTypeChampsEditable(26) = "texte"
        sTypeChampsEditable(27) = "texte"
        sTypeChampsEditable(28) = "texte"
        sTypeChampsEditable(29) = "texte"
        sTypeChampsEditable(30) = "texte"
        sTypeChampsEditable(31) = "texte"
        sTypeChampsEditable(32) = "texte"

        ' tpCodeActif is a boolean field.
        sTypeChampsEditable(33) = "bool"

        ' The thirty Facturable flags, codes 0 to 29, are booleans.
        sTypeChampsEditable(34) = "bool"
        sTypeChampsEditable(35) = "bool"
        sTypeChampsEditable(36) = "bool"
        sTypeChampsEditable(37) = "bool"
        sTypeChampsEditable(38) = "bool"
        sTypeChampsEditable(39) = "bool"
        sTypeChampsEditable(40) = "bool"
        sTypeChampsEditable(41) = "bool"
        sTypeChampsEditable(42) = "bool"
        sTypeChampsEditable(43) = "bool"
        sTypeChampsEditable(44) = "bool"
        sTypeChampsEditable(45) = "bool"
        sTypeChampsEditable(46) = "bool"
        sTypeChampsEditable(47) = "bool"
        sTypeChampsEditable(48) = "bool"
        sTypeChampsEditable(49) = "bool"
        sTypeChampsEditable(50) = "bool"
        sTypeChampsEditable(51) = "bool"
        sTypeChampsEditable(52) = "bool"
        sTypeChampsEditable(53) = "bool"
        sTypeChampsEditable(54) = "bool"
        sTypeChampsEditable(55) = "bool"
        sTypeChampsEditable(56) = "bool"
        sTypeChampsEditable(57) = "bool"
        sTypeChampsEditable(58) = "bool"
        sTypeChampsEditable(59) = "bool"
        sTypeChampsEditable(60) = "bool"
        sTypeChampsEditable(61) = "bool"
        sTypeChampsEditable(62) = "bool"
        sTypeChampsEditable(63) = "bool"

        ' The thirty TauxFacturation values, codes 0 to 29, use the "argent2" type.
        sTypeChampsEditable(64) = "argent2"
        sTypeChampsEditable(65) = "argent2"
        sTypeChampsEditable(66) = "argent2"
        sTypeChampsEditable(67) = "argent2"
        sTypeChampsEditable(68) = "argent2"
        sTypeChampsEditable(69) = "argent2"
        sTypeChampsEditable(70) = "argent2"
        sTypeChampsEditable(71) = "argent2"
        sTypeChampsEditable(72) = "argent2"
        sTypeChampsEditable(73) = "argent2"
        sTypeChampsEditable(74) = "argent2"
        sTypeChampsEditable(75) = "argent2"
        sTypeChampsEditable(76) = "argent2"
        sTypeChampsEditable(77) = "argent2"
        sTypeChampsEditable(78) = "argent2"
        sTypeChampsEditable(79) = "argent2"
        sTypeChampsEditable(80) = "argent2"
        sTypeChampsEditable(81) = "argent2"
        sTypeChampsEditable(82) = "argent2"
        sTypeChampsEditable(83) = "argent2"
        sTypeChampsEditable(84) = "argent2"
        sTypeChampsEditable(85) = "argent2"
        sTypeChampsEditable(86) = "argent2"
        sTypeChampsEditable(87) = "argent2"
        sTypeChampsEditable(88) = "argent2"
        sTypeChampsEditable(89) = "argent2"
        sTypeChampsEditable(90) = "argent2"
        sTypeChampsEditable(91) = "argent2"
        sTypeChampsEditable(92) = "argent2"
        sTypeChampsEditable(93) = "argent2"


        ' VALEURS PAR DÉFAUT SI AJOUT D'UN ENREGISTREMENT
        sValAjoutParDefautChampsEditable(0) = ""
        sValAjoutParDefautChampsEditable(1) = ""
        sValAjoutParDefautChampsEditable(2) = ""
        sValAjoutParDefautChampsEditable(3) = ""
        sValAjoutParDefautChampsEditable(4) = ""
        sValAjoutParDefautChampsEditable(5) = ""
        sValAjoutParDefautChampsEditable(6) = ""
        sValAjoutParDefautChampsEditable(7) = ""
        sValAjoutParDefautChampsEditable(8) = ""
        sValAjoutParDefautChampsEditable(9) = ""
        sValAjoutParDefautChampsEditable(10) = ""
        sValAjoutParDefautChampsEditable(11) = ""
        sValAjoutParDefautChampsEditable(12) = ""
        sValAjoutParDefautChampsEditable(13) = ""
        sValAjoutParDefautChampsEditable(14) = ""
        sValAjoutParDefautChampsEditable(15) = ""
        sValAjoutParDefautChampsEditable(16) = ""
        sValAjoutParDefautChampsEditable(17) = ""
        sValAjoutParDefautChampsEditable(18) = ""
        sValAjoutParDefautChampsEditable(19) = ""
        sValAjoutParDefautChampsEditable(20) = ""
        sValAjoutParDefautChampsEditable(21) = ""
        sValAjoutParDefautChampsEditable(22) = ""
        sValAjoutParDefautChampsEditable(23) = ""
        sValAjoutParDefautChampsEditable(24) = ""
        sValAjoutParDefautChampsEditable(25) = ""
        sValAjoutParDefautChampsEditable(26) = ""
        sValAjoutParDefautChampsEditable(27) = ""
        sValAjoutParDefautChampsEditable(28) = ""
        sValAjoutParDefautChampsEditable(29) = ""
        sValAjoutParDefautChampsEditable(30) = ""
        sValAjoutParDefautChampsEditable(31) = ""
        sValAjoutParDefautChampsEditable(32) = ""

        ' New records start with tpCodeActif off ("0"), and the Facturable flags below also start
        ' at "0".
        sValAjoutParDefautChampsEditable(33) = "0"

        sValAjoutParDefautChampsEditable(34) = "0"
        sValAjoutParDefautChampsEditable(35) = "0"
        sValAjoutParDefautChampsEditable(36) = "0"
        sValAjoutParDefautChampsEditable(37) = "0"
        sValAjoutParDefautChampsEditable(38) = "0"
        sValAjoutParDefautChampsEditable(39) = "0"
        sValAjoutParDefautChampsEditable(40) = "0"
        sValAjoutParDefautChampsEditable(41) = "0"
        sValAjoutParDefautChampsEditable(42) = "0"
        sValAjoutParDefautChampsEditable(43) = "0"
        sValAjoutParDefautChampsEditable(44) = "0"
        sValAjoutParDefautChampsEditable(45) = "0"
        sValAjoutParDefautChampsEditable(46) = "0"
        sValAjoutParDefautChampsEditable(47) = "0"
        sValAjoutParDefautChampsEditable(48) = "0"
        sValAjoutParDefautChampsEditable(49) = "0"
        sValAjoutParDefautChampsEditable(50) = "0"
        sValAjoutParDefautChampsEditable(51) = "0"
        sValAjoutParDefautChampsEditable(52) = "0"
        sValAjoutParDefautChampsEditable(53) = "0"
        sValAjoutParDefautChampsEditable(54) = "0"
        sValAjoutParDefautChampsEditable(55) = "0"
        sValAjoutParDefautChampsEditable(56) = "0"
        sValAjoutParDefautChampsEditable(57) = "0"
        sValAjoutParDefautChampsEditable(58) = "0"
        sValAjoutParDefautChampsEditable(59) = "0"
        sValAjoutParDefautChampsEditable(60) = "0"
        sValAjoutParDefautChampsEditable(61) = "0"
        sValAjoutParDefautChampsEditable(62) = "0"
        sValAjoutParDefautChampsEditable(63) = "0"

        ' UTILISATION DU CODE D'ACTIVITÉ ET DU TAUX DE FACTURATION PAR DÉFAUT
        sValAjoutParDefautChampsEditable(64) = "0"
        sValAjoutParDefautChampsEditable(65) = "0"
        sValAjoutParDefautChampsEditable(66) = "0"
        sValAjoutParDefautChampsEditable(67) = "0"
        sValAjoutParDefautChampsEditable(68) = "0"
        sValAjoutParDefautChampsEditable(69) = "0"
        sValAjoutParDefautChampsEditable(70) = "0"
        sValAjoutParDefautChampsEditable(71) = "0"
        sValAjoutParDefautChampsEditable(72) = "0"
        sValAjoutParDefautChampsEditable(73) = "0"
        sValAjoutParDefautChampsEditable(74) = "0"
        sValAjoutParDefautChampsEditable(75) = "0"
        sValAjoutParDefautChampsEditable(76) = "0"
        sValAjoutParDefautChampsEditable(77) = "0"
        sValAjoutParDefautChampsEditable(78) = "0"
        sValAjoutParDefautChampsEditable(79) = "0"
        sValAjoutParDefautChampsEditable(80) = "0"
        sValAjoutParDefautChampsEditable(81) = "0"
        sValAjoutParDefautChampsEditable(82) = "0"
        sValAjoutParDefautChampsEditable(83) = "0"
        sValAjoutParDefautChampsEditable(84) = "0"
        sValAjoutParDefautChampsEditable(85) = "0"
        sValAjoutParDefautChampsEditable(86) = "0"
        sValAjoutParDefautChampsEditable(87) = "0"
        sValAjoutParDefautChampsEditable(88) = "0"
        sValAjoutParDefautChampsEditable(89) = "0"
        sValAjoutParDefautChampsEditable(90) = "0"
        sValAjoutParDefautChampsEditable(91) = "0"
        sValAjoutParDefautChampsEditable(92) = "0"
        sValAjoutParDefautChampsEditable(93) = "0"

        ' Control kind per field: text fields use "case_texte" and boolean fields use
        ' "case_a_cocher".
        sTypeControleChampsEditable(0) = "case_texte"
        sTypeControleChampsEditable(1) = "case_texte"
        sTypeControleChampsEditable(2) = "case_texte"
        sTypeControleChampsEditable(3) = "case_texte"
        sTypeControleChampsEditable(4) = "case_texte"
        sTypeControleChampsEditable(5) = "case_texte"
        sTypeControleChampsEditable(6) = "case_texte"
        sTypeControleChampsEditable(7) = "case_texte"
        sTypeControleChampsEditable(8) = "case_texte"
        sTypeControleChampsEditable(9) = "case_texte"
        sTypeControleChampsEditable(10) = "case_texte"
        sTypeControleChampsEditable(11) = "case_texte"
        sTypeControleChampsEditable(12) = "case_texte"
        sTypeControleChampsEditable(13) = "case_texte"
        sTypeControleChampsEditable(14) = "case_texte"
        sTypeControleChampsEditable(15) = "case_texte"
        sTypeControleChampsEditable(16) = "case_texte"
        sTypeControleChampsEditable(17) = "case_texte"
        sTypeControleChampsEditable(18) = "case_texte"
        sTypeControleChampsEditable(19) = "case_texte"
        sTypeControleChampsEditable(20) = "case_texte"
        sTypeControleChampsEditable(21) = "case_texte"
        sTypeControleChampsEditable(22) = "case_texte"
        sTypeControleChampsEditable(23) = "case_texte"
        sTypeControleChampsEditable(24) = "case_texte"
        sTypeControleChampsEditable(25) = "case_texte"
        sTypeControleChampsEditable(26) = "case_texte"
        sTypeControleChampsEditable(27) = "case_texte"
        sTypeControleChampsEditable(28) = "case_texte"
        sTypeControleChampsEditable(29) = "case_texte"
        sTypeControleChampsEditable(30) = "case_texte"
        sTypeControleChampsEditable(31) = "case_texte"
        sTypeControleChampsEditable(32) = "case_texte"

        ' tpCodeActif is a checkbox. It lies outside the 34 to 63 range wired at the end, so its
        ' box gets no ChkBoxClick handler here.
        sTypeControleChampsEditable(33) = "case_a_cocher"

        sTypeControleChampsEditable(34) = "case_a_cocher"
        sTypeControleChampsEditable(35) = "case_a_cocher"
        sTypeControleChampsEditable(36) = "case_a_cocher"
        sTypeControleChampsEditable(37) = "case_a_cocher"
        sTypeControleChampsEditable(38) = "case_a_cocher"
        sTypeControleChampsEditable(39) = "case_a_cocher"
        sTypeControleChampsEditable(40) = "case_a_cocher"
        sTypeControleChampsEditable(41) = "case_a_cocher"
        sTypeControleChampsEditable(42) = "case_a_cocher"
        sTypeControleChampsEditable(43) = "case_a_cocher"
        sTypeControleChampsEditable(44) = "case_a_cocher"
        sTypeControleChampsEditable(45) = "case_a_cocher"
        sTypeControleChampsEditable(46) = "case_a_cocher"
        sTypeControleChampsEditable(47) = "case_a_cocher"
        sTypeControleChampsEditable(48) = "case_a_cocher"
        sTypeControleChampsEditable(49) = "case_a_cocher"
        sTypeControleChampsEditable(50) = "case_a_cocher"
        sTypeControleChampsEditable(51) = "case_a_cocher"
        sTypeControleChampsEditable(52) = "case_a_cocher"
        sTypeControleChampsEditable(53) = "case_a_cocher"
        sTypeControleChampsEditable(54) = "case_a_cocher"
        sTypeControleChampsEditable(55) = "case_a_cocher"
        sTypeControleChampsEditable(56) = "case_a_cocher"
        sTypeControleChampsEditable(57) = "case_a_cocher"
        sTypeControleChampsEditable(58) = "case_a_cocher"
        sTypeControleChampsEditable(59) = "case_a_cocher"
        sTypeControleChampsEditable(60) = "case_a_cocher"
        sTypeControleChampsEditable(61) = "case_a_cocher"
        sTypeControleChampsEditable(62) = "case_a_cocher"
        sTypeControleChampsEditable(63) = "case_a_cocher"

        ' The TauxFacturation fields are text boxes. At the end of Load each one is enabled only
        ' while its paired Facturable checkbox is checked.
        sTypeControleChampsEditable(64) = "case_texte"
        sTypeControleChampsEditable(65) = "case_texte"
        sTypeControleChampsEditable(66) = "case_texte"
        sTypeControleChampsEditable(67) = "case_texte"
        sTypeControleChampsEditable(68) = "case_texte"
        sTypeControleChampsEditable(69) = "case_texte"
        sTypeControleChampsEditable(70) = "case_texte"
        sTypeControleChampsEditable(71) = "case_texte"
        sTypeControleChampsEditable(72) = "case_texte"
        sTypeControleChampsEditable(73) = "case_texte"
        sTypeControleChampsEditable(74) = "case_texte"
        sTypeControleChampsEditable(75) = "case_texte"
        sTypeControleChampsEditable(76) = "case_texte"
        sTypeControleChampsEditable(77) = "case_texte"
        sTypeControleChampsEditable(78) = "case_texte"
        sTypeControleChampsEditable(79) = "case_texte"
        sTypeControleChampsEditable(80) = "case_texte"
        sTypeControleChampsEditable(81) = "case_texte"
        sTypeControleChampsEditable(82) = "case_texte"
        sTypeControleChampsEditable(83) = "case_texte"
        sTypeControleChampsEditable(84) = "case_texte"
        sTypeControleChampsEditable(85) = "case_texte"
        sTypeControleChampsEditable(86) = "case_texte"
        sTypeControleChampsEditable(87) = "case_texte"
        sTypeControleChampsEditable(88) = "case_texte"
        sTypeControleChampsEditable(89) = "case_texte"
        sTypeControleChampsEditable(90) = "case_texte"
        sTypeControleChampsEditable(91) = "case_texte"
        sTypeControleChampsEditable(92) = "case_texte"
        sTypeControleChampsEditable(93) = "case_texte"

        ' The rows written below go up to index 2, so when this block runs NB_ComboBox must be at
        ' least 3 for the writes to fit.
        If NB_ComboBox > 0 Then
            ' Each row pairs a table name with the field index (as text) whose combo box lists
            ' that table, for example POSTES for field 29.
            sTableComboBox(0, 0) = "POSTES"
            sTableComboBox(0, 1) = "29"
            sTableComboBox(1, 0) = "DEPARTEMENTS"
            sTableComboBox(1, 1) = "30"
            sTableComboBox(2, 0) = "QUARTS"
            sTableComboBox(2, 1) = "31"

            ' The description column is listed first and the sequence number second. The reader
            ' loop depends on that order: column 0 gives the text and column 1 gives the value.
            sChampsComboBox(0, 0) = "poDescription, poNoSeq"
            sChampsComboBox(0, 1) = "29"
            sChampsComboBox(1, 0) = "deDescription, deNoSeq"
            sChampsComboBox(1, 1) = "30"
            sChampsComboBox(2, 0) = "quNom, quNoSeq"
            sChampsComboBox(2, 1) = "31"

            ' A field is filled from a table only when its control type is "combobox".
            For i = 0 To NB_ChampsEditable - 1
                If sTypeControleChampsEditable(i) = "combobox" Then
                    For Each ComboBox In ComboBoxes

                        ' A combo box is matched to its field by name, so the field at index 29
                        ' needs a control named ComboBox29.
                        If ComboBox.Name = "ComboBox" & i.ToString Then

                            ' Emptying the list first means the items shown are only those from
                            ' this query plus the N/D entry.
                            ComboBox.Items.Clear()

                            ' Finds the row whose column 1 matches the field index; the stored
                            ' text is compared to the integer i, so "30" matches i = 30. If
                            ' several rows match, the last one decides the query.
                            For j = 0 To NB_ComboBox - 1
                                If sChampsComboBox(j, 1) = i Then
                                    ' CHANGEMENT TABLE
                                    sSQLCmd = "SELECT " & sChampsComboBox(j, 0) & " FROM " & sTableComboBox(j, 0)
                                End If
                            Next

                            ' Runs sSQLCmd through LectureFBReader and then reads the results from
                            ' FBReader row by row.
                            LectureFBReader(FBReader, sSQLCmd, Nothing)
                            Do While FBReader.Read
                                ' Each item stores the sequence number (column 1) as its value and
                                ' the description (column 0) as its displayed text.
                                ComboBox.Items.Add(New ValueDescriptionPair(FBReader.GetValue(1), FBReader.GetString(0)))
                            Loop
                            ' N/D, with value 0, is always added after the table rows, so it
                            ' appears last.
                            ComboBox.Items.Add(New ValueDescriptionPair(0, "N/D"))
                            ' Index 0 is the first row read from the table, or N/D when the query
                            ' returned no rows.
                            If ComboBox.Items.Count > 0 Then ComboBox.SelectedIndex = 0

                        End If

                    Next
                End If
            Next
        End If

        ' Called a second time, after the combo boxes have been filled.
        FillListeControles()
        FillLblAff_Feuille()

        ' The checkbox pass below runs after this call and reads whatever Checked state the boxes
        ' hold at that point.
        LoadDataFeuille()

        ' Wires each Facturable checkbox ChkBox34 to ChkBox63 and sets the starting state of its
        ' paired text box, so the form opens consistent with what was loaded.
        For Each Chk In CasesACocher
            For i = 34 To 63
                If Chk.Name = "ChkBox" & i.ToString Then
                    ' The index stored in Tag lets ChkBoxClick find the paired text box without
                    ' parsing the control name.
                    Chk.Tag = i

                    AddHandler Chk.Click, AddressOf ChkBoxClick

                    For Each Txt In CasesTexte
                        ' The pair is thirty positions on, so ChkBox34 (tpCode0Facturable)
                        ' controls Txt_Feuille64 (tpCode0TauxFacturation) and ChkBox63 controls
                        ' Txt_Feuille93.
                        If Txt.Name = "Txt_Feuille" & (i + 30).ToString Then
                            ' A checked box leaves its text box editable. An unchecked one
                            ' disables it and clears its text, so no stale value remains beside an
                            ' unchecked code.
                            If Chk.Checked = True Then
                                Txt.Enabled = True
                            Else
                                Txt.Enabled = False
                                Txt.Text = ""
                            End If
                            ' Only one text box has the matching name, so the search stops at the
                            ' first match.
                            Exit For
                        End If
                    Next
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Handles clicks on the checkboxes wired during Load and applies the same rule as at load
    ''' time. The clicked box's Tag plus 30 names the text box to enable or to disable and empty.
    ''' </summary>
    Public Sub ChkBoxClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The sender must be an element of CasesACocher. If it were not, IndexOf would return -1
        ' and the indexing below would throw.
        Dim Indice As Integer = CasesACocher.IndexOf(sender)
        For Each Txt In CasesTexte
            ' Tag holds the index set during Load, so a click on ChkBox40 (Tag 40) targets
            ' Txt_Feuille70.
            If Txt.Name = "Txt_Feuille" & (CasesACocher(Indice).Tag + 30).ToString Then
                If CasesACocher(Indice).Checked = True Then
                    Txt.Enabled = True
                    ' Moving focus to the newly enabled text box lets the user type the rate right
                    ' away.
                    Txt.Focus()
                Else
                    Txt.Enabled = False
                    ' Clearing the text when the box is unchecked keeps a disabled text box from
                    ' holding a value.
                    Txt.Text = ""
                End If
                Exit For
            End If
        Next
    End Sub

End Class
