Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    'In the German version of this source code some replacements were marked as "incorrect" because they were correct in low german (which was used until approx. 150 years ago) but are wrong in modern german (high german)
    Public Sub Suchen_EN()
        ' Runs three passes over Form2.RichTextBox1: dictionary words, then digits joined to or
        ' split from words, then lowercase letters after sentence-ending punctuation. Each hit is
        ' selected and offered in the modal Form8. Under On Error Resume Next a failing statement
        ' is skipped and execution continues with the next one, so a failed step leaves i, the
        ' selection and the labels as they were instead of ending the review. Every path,
        ' including cancellation, reaches label 30 and closes the form.
        On Error Resume Next
        ' Timer1 stays off for the rest of this method; nothing here turns it back on before the
        ' form closes.
        Timer1.Enabled = False
        ' These are Object, so comparisons and arithmetic on them are late bound. bz1 and Position
        ' start as Nothing, which late-bound code treats as 0. So the first i = bz1 test is true
        ' only for i = 0, and the first Position + 1 is 1.
        Dim bz1, foundPos, ri, i, Position, aa, w As Object
        ' These String locals start as Nothing. bz2 holds the third pass's current letter,
        ' letzterfehler and searchStr2 the second pass's pattern and suggestion, hinweisbox the
        ' delimiter allowed before an abbreviation, and suchstring the word extracted after a
        ' sentence end.
        Dim bz2, hinweisbox, letzterfehler, searchStr2, suchstring As String
        ' The caller's selection is saved because every pass moves the selection. It is put back
        ' at label 30 only when foundSomething is 0.
        Dim sel_start As Integer = Form2.RichTextBox1.SelectionStart
        ' Both values are plain Integers read before any pass moves the selection, so at label 30
        ' they still hold the caller's selection.
        Dim sel_len As Integer = Form2.RichTextBox1.SelectionLength
        ' dictionary(k) holds a wrong form and dictionary2(k) its correction, so the two arrays
        ' must stay paired by index. Index 0 is never read because the scan runs 1 To 372. Index
        ' ranges also carry behaviour: entries 168 to 215 are matched case-sensitively, and
        ' entries 171 to 214 are dropped when they directly follow '.', '!' or '?'. Inserting or
        ' removing an entry before or inside that block changes which words get that treatment.
        ' Growing the table means changing this bound, the loop bound and the progress factor
        ' below together.
        Dim dictionary(372), dictionary2(372) As String

        ' The passes read their start position from the selection, so the caret is moved to the
        ' top first. Otherwise the first pass would begin at the user's caret.
        Form2.RichTextBox1.SelectionStart = 0
        Form2.RichTextBox1.SelectionLength = 0

        'English words (Note: These English words may also be correct in other countries.)

        dictionary(1) = "absense"
        dictionary2(1) = "absence"
        ' Several wrong forms may share one correction, as entries 1 to 3 all do. Each wrong form
        ' is searched separately, with its own pre-check and its own 21 frames.
        dictionary(2) = "absentse"
        dictionary2(2) = "absence"
        dictionary(3) = "absentce"
        dictionary2(3) = "absence"
        dictionary(4) = "aceppt"
        dictionary2(4) = "accept"
        dictionary(5) = "aceptable"
        dictionary2(5) = "acceptable"
        dictionary(6) = "accidently"
        dictionary2(6) = "accidentally"
        dictionary(7) = "acidently"
        dictionary2(7) = "accidentally"
        dictionary(8) = "acidentally"
        dictionary2(8) = "accidentally"
        dictionary(9) = "acheive"
        dictionary2(9) = "achieve"
        ' Every frame needs a delimiter right after the wrong form, so " adresses " is not matched
        ' by " adress ". A wrong form that is a prefix of a correct word does not flag that word.
        dictionary(10) = "adress"
        dictionary2(10) = "address"
        dictionary(11) = "agressive"
        dictionary2(11) = "aggressive"
        dictionary(12) = "algoritm"
        dictionary2(12) = "algorithm"
        dictionary(13) = "algorytm"
        dictionary2(13) = "algorithm"
        dictionary(14) = "algorythm"
        dictionary2(14) = "algorithm"
        dictionary(15) = "acuire"
        dictionary2(15) = "acquire"
        dictionary(16) = "aquire"
        dictionary2(16) = "acquire"
        dictionary(17) = "apparant"
        dictionary2(17) = "apparent"
        dictionary(18) = "allmost"
        dictionary2(18) = "almost"
        dictionary(19) = "anually"
        dictionary2(19) = "annually"
        dictionary(20) = "annualy"
        dictionary2(20) = "annually"
        dictionary(21) = "arguement"
        dictionary2(21) = "argument"
        dictionary(22) = "basicly"
        dictionary2(22) = "basically"
        dictionary(23) = "beatiful"
        dictionary2(23) = "beautiful"
        dictionary(24) = "begining"
        dictionary2(24) = "beginning"
        dictionary(25) = "busness"
        dictionary2(25) = "business"
        dictionary(26) = "busyness"
        dictionary2(26) = "business"
        dictionary(27) = "calender"
        dictionary2(27) = "calendar"
        dictionary(28) = "cemetary"
        dictionary2(28) = "cemetery"
        dictionary(29) = "certanly"
        dictionary2(29) = "certainly"
        dictionary(30) = "changable"
        dictionary2(30) = "changeable"
        dictionary(31) = "chauffer"
        dictionary2(31) = "chauffeur"
        dictionary(32) = "collegue"
        dictionary2(32) = "colleague"
        dictionary(33) = "collaegue"
        dictionary2(33) = "colleague"
        ' The trailing delimiter also keeps this entry off correct text. " column " never equals
        ' the frame " colum " because the character after "colum" is 'n', not a delimiter.
        dictionary(34) = "colum"
        dictionary2(34) = "column"
        dictionary(35) = "comparsion"
        dictionary2(35) = "comparison"
        dictionary(36) = "completly"
        dictionary2(36) = "completely"
        dictionary(37) = "congradulate"
        dictionary2(37) = "congratulate"
        dictionary(38) = "diffrence"
        dictionary2(38) = "difference"
        dictionary(39) = "diffrent"
        dictionary2(39) = "different"
        dictionary(40) = "disapoint"
        dictionary2(40) = "disappoint"
        dictionary(41) = "dissappoint"
        dictionary2(41) = "disappoint"
        dictionary(42) = "dissapoint"
        dictionary2(42) = "disappoint"
        dictionary(43) = "edtor"
        dictionary2(43) = "editor"
        dictionary(44) = "embarass"
        dictionary2(44) = "embarrass"
        dictionary(45) = "exeed"
        dictionary2(45) = "exceed"
        dictionary(46) = "existance"
        dictionary2(46) = "existence"
        dictionary(47) = "finaly"
        dictionary2(47) = "finally"
        dictionary(48) = "foriegn"
        dictionary2(48) = "foreign"
        dictionary(49) = "freind"
        dictionary2(49) = "friend"
        dictionary(50) = "freinds"
        dictionary2(50) = "friends"
        dictionary(51) = "garantee"
        dictionary2(51) = "guarantee"
        dictionary(52) = "goverment"
        dictionary2(52) = "government"
        dictionary(53) = "governent"
        dictionary2(53) = "government"
        dictionary(54) = "guidence"
        dictionary2(54) = "guidance"
        dictionary(55) = "heighth"
        dictionary2(55) = "height"
        dictionary(56) = "heigth"
        dictionary2(56) = "height"
        dictionary(57) = "ignorence"
        dictionary2(57) = "ignorance"
        dictionary(58) = "ignorace"
        dictionary2(58) = "ignorance"
        dictionary(59) = "ignorent"
        dictionary2(59) = "ignorant"
        dictionary(60) = "immitate"
        dictionary2(60) = "imitate"
        dictionary(61) = "immitation"
        dictionary2(61) = "imitation"
        dictionary(62) = "immidiately"
        dictionary2(62) = "immediately"
        dictionary(63) = "imidiately"
        dictionary2(63) = "immediately"
        dictionary(64) = "imediately"
        dictionary2(64) = "immediately"
        dictionary(65) = "independant"
        dictionary2(65) = "independent"
        dictionary(66) = "intelligant"
        dictionary2(66) = "intelligent"
        dictionary(67) = "inteligant"
        dictionary2(67) = "intelligent"
        dictionary(68) = "inteligent"
        dictionary2(68) = "intelligent"
        dictionary(69) = "intelligance"
        dictionary2(69) = "intelligence"
        dictionary(70) = "inteligance"
        dictionary2(70) = "intelligence"
        dictionary(71) = "inteligence"
        dictionary2(71) = "intelligence"
        dictionary(72) = "interupt"
        dictionary2(72) = "interrupt"
        dictionary(73) = "interuppt"
        dictionary2(73) = "interrupt"
        dictionary(74) = "interruppt"
        dictionary2(74) = "interrupt"
        dictionary(75) = "jelousy"
        dictionary2(75) = "jealousy"
        dictionary(76) = "jalousy"
        dictionary2(76) = "jealousy"
        dictionary(77) = "jealosy"
        dictionary2(77) = "jealousy"
        dictionary(78) = "jealusy"
        dictionary2(78) = "jealousy"
        dictionary(79) = "jelous"
        dictionary2(79) = "jealous"
        dictionary(80) = "jalous"
        dictionary2(80) = "jealous"
        dictionary(81) = "jealos"
        dictionary2(81) = "jealous"
        dictionary(82) = "jealus"
        dictionary2(82) = "jealous"
        dictionary(83) = "libary"
        dictionary2(83) = "library"
        dictionary(84) = "lightnig"
        dictionary2(84) = "lightning"
        dictionary(85) = "knowleadge"
        dictionary2(85) = "knowledge"
        dictionary(86) = "lovly"
        dictionary2(86) = "lovely"
        dictionary(87) = "maintainance"
        dictionary2(87) = "maintenance"
        dictionary(88) = "maineuver"
        dictionary2(88) = "maneuver"
        dictionary(89) = "mispell"
        dictionary2(89) = "misspell"
        dictionary(90) = "necessery"
        dictionary2(90) = "necessary"
        dictionary(91) = "neccessery"
        dictionary2(91) = "necessary"
        dictionary(92) = "neccessary"
        dictionary2(92) = "necessary"
        dictionary(93) = "noticable"
        dictionary2(93) = "noticeable"
        dictionary(94) = "noticeble"
        dictionary2(94) = "noticeable"
        dictionary(95) = "occassion"
        dictionary2(95) = "occasion"
        dictionary(96) = "occassionally"
        dictionary2(96) = "occasionally"
        dictionary(97) = "ocurr"
        dictionary2(97) = "occur"
        ' Entries 98 and 297 do not overlap. " occured " fits only the frames for "occured", since
        ' for "occurr" the next character is 'e' rather than a delimiter.
        dictionary(98) = "occured"
        dictionary2(98) = "occurred"
        dictionary(99) = "orginal"
        dictionary2(99) = "original"
        dictionary(100) = "orignal"
        dictionary2(100) = "original"
        dictionary(101) = "orginally"
        dictionary2(101) = "originally"
        dictionary(102) = "orignally"
        dictionary2(102) = "originally"
        dictionary(103) = "originaly"
        dictionary2(103) = "originally"
        dictionary(104) = "parlament"
        dictionary2(104) = "parliament"
        dictionary(105) = "percieve"
        dictionary2(105) = "perceive"
        dictionary(106) = "performence"
        dictionary2(106) = "performance"
        dictionary(107) = "persistant"
        dictionary2(107) = "persistent"
        dictionary(108) = "personell"
        dictionary2(108) = "personnel"
        dictionary(109) = "previlege"
        dictionary2(109) = "privilege"
        dictionary(110) = "politican"
        dictionary2(110) = "politician"
        dictionary(111) = "questionneire"
        dictionary2(111) = "questionnaire"
        dictionary(112) = "questionaire"
        dictionary2(112) = "questionnaire"
        dictionary(113) = "questioneire"
        dictionary2(113) = "questionnaire"
        dictionary(114) = "realy"
        dictionary2(114) = "really"
        dictionary(115) = "ralistic"
        dictionary2(115) = "realistic"
        dictionary(116) = "relistic"
        dictionary2(116) = "realistic"
        dictionary(117) = "recieve"
        dictionary2(117) = "receive"
        dictionary(118) = "reciever"
        dictionary2(118) = "receiver"
        dictionary(119) = "reciept"
        dictionary2(119) = "receipt"
        dictionary(120) = "reccomend"
        dictionary2(120) = "recommend"
        dictionary(121) = "reccomendation"
        dictionary2(121) = "recommendation"
        dictionary(122) = "reccommend"
        dictionary2(122) = "recommend"
        dictionary(123) = "reccommendation"
        dictionary2(123) = "recommendation"
        dictionary(124) = "recomendation"
        dictionary2(124) = "recommendation"
        dictionary(125) = "refered"
        dictionary2(125) = "referred"
        dictionary(126) = "reffered"
        dictionary2(126) = "referred"
        dictionary(127) = "referer"
        dictionary2(127) = "referrer"
        dictionary(128) = "refferer"
        dictionary2(128) = "referrer"
        dictionary(129) = "referrence"
        dictionary2(129) = "reference"
        dictionary(130) = "refferrence"
        dictionary2(130) = "reference"
        dictionary(131) = "refference"
        dictionary2(131) = "reference"
        dictionary(132) = "religius"
        dictionary2(132) = "religious"
        dictionary(133) = "religios"
        dictionary2(133) = "religious"
        ' The pre-check for "rythm" also finds it inside the German-style "Rythmus". The frames
        ' then reject that spot, because 'u' follows the wrong form.
        dictionary(134) = "rythm"
        dictionary2(134) = "rhythm"
        dictionary(135) = "scedule"
        dictionary2(135) = "schedule"
        dictionary(136) = "scool"
        dictionary2(136) = "school"
        dictionary(137) = "secretery"
        dictionary2(137) = "secretary"
        dictionary(138) = "sergant"
        dictionary2(138) = "sergeant"
        dictionary(139) = "sargant"
        dictionary2(139) = "sergeant"
        dictionary(140) = "sargeant"
        dictionary2(140) = "sergeant"
        dictionary(141) = "speach"
        dictionary2(141) = "speech"
        dictionary(142) = "successfull"
        dictionary2(142) = "successful"
        dictionary(143) = "sucessfull"
        dictionary2(143) = "successful"
        dictionary(144) = "succesfull"
        dictionary2(144) = "successful"
        dictionary(145) = "sucessful"
        dictionary2(145) = "successful"
        dictionary(146) = "sucesful"
        dictionary2(146) = "successful"
        dictionary(147) = "succesful"
        dictionary2(147) = "successful"
        dictionary(148) = "suprise"
        dictionary2(148) = "surprise"
        dictionary(149) = "suprize"
        dictionary2(149) = "surprise"
        dictionary(150) = "surprize"
        dictionary2(150) = "surprise"
        dictionary(151) = "temprature"
        dictionary2(151) = "temperature"
        dictionary(152) = "temparature"
        dictionary2(152) = "temperature"
        dictionary(153) = "tomatos"
        dictionary2(153) = "tomatoes"
        dictionary(154) = "tommorrow"
        dictionary2(154) = "tomorrow"
        dictionary(155) = "tomorow"
        dictionary2(155) = "tomorrow"
        dictionary(156) = "truely"
        dictionary2(156) = "truly"
        dictionary(157) = "untill"
        dictionary2(157) = "until"
        dictionary(158) = "vaccuum"
        dictionary2(158) = "vacuum"
        dictionary(159) = "singel"
        dictionary2(159) = "single"
        dictionary(160) = "doubel"
        dictionary2(160) = "double"
        dictionary(161) = "tripel"
        dictionary2(161) = "triple"
        dictionary(162) = "trippel"
        dictionary2(162) = "triple"
        dictionary(163) = "tripple"
        dictionary2(163) = "triple"
        dictionary(164) = "vaccum"
        dictionary2(164) = "vacuum"
        dictionary(165) = "circut"
        dictionary2(165) = "circuit"
        dictionary(166) = "circuts"
        dictionary2(166) = "circuits"
        dictionary(167) = "actualy"
        dictionary2(167) = "actually"
        ' Entries 168 to 170 lie in the binary block but below 171. A lowercase "january" right
        ' after '.', '!' or '?' is therefore still reported here, with d = 1.
        dictionary(168) = "january"
        dictionary2(168) = "January"
        dictionary(169) = "february"
        dictionary2(169) = "February"
        ' Under binary comparison, any lowercase "march" framed by delimiters is offered as
        ' "March", whatever it means in the sentence.
        dictionary(170) = "march"
        dictionary2(170) = "March"
        ' Entry 171 is the first one dropped after sentence-ending punctuation. In "end. april "
        ' this pass drops the hit, and the third pass later reaches ". a", extracts "april" and
        ' offers "April".
        dictionary(171) = "april"
        dictionary2(171) = "April"
        ' Stored with the leading "in ", so only the phrase is matched. A lone "may" never matches
        ' this pair, and the correction covers both words.
        dictionary(172) = "in may"
        ' The frames wrap the whole phrase. For example, j = 1 searches " in may " and j = 21
        ' searches a line feed followed by "in may ".
        dictionary2(172) = "in May"
        dictionary(173) = "june"
        dictionary2(173) = "June"
        dictionary(174) = "july"
        dictionary2(174) = "July"
        dictionary(175) = "august"
        dictionary2(175) = "August"
        dictionary(176) = "september"
        dictionary2(176) = "September"
        dictionary(177) = "october"
        dictionary2(177) = "October"
        dictionary(178) = "november"
        dictionary2(178) = "November"
        dictionary(179) = "december"
        dictionary2(179) = "December"
        ' From here to entry 204 the wrong forms are lowercase names of places, peoples and
        ' languages. Because comparison is binary, text that is already capitalised is never
        ' reported.
        dictionary(180) = "antarctica"
        dictionary2(180) = "Antarctica"
        dictionary(181) = "arctic"
        dictionary2(181) = "Arctic"
        dictionary(182) = "bulgarian"
        dictionary2(182) = "Bulgarian"
        dictionary(183) = "chinese"
        dictionary2(183) = "Chinese"
        ' "christ" and "christian" are separate entries. The frame " christ " cannot match inside
        ' " christian " because 'i' follows, so each word is found only by its own entry.
        dictionary(184) = "christ"
        dictionary2(184) = "Christ"
        dictionary(185) = "christian"
        dictionary2(185) = "Christian"
        dictionary(186) = "christmas"
        dictionary2(186) = "Christmas"
        dictionary(187) = "croatian"
        dictionary2(187) = "Croatian"
        dictionary(188) = "dutch"
        dictionary2(188) = "Dutch"
        dictionary(189) = "finnish"
        dictionary2(189) = "Finnish"
        dictionary(190) = "french"
        dictionary2(190) = "French"
        dictionary(191) = "german"
        dictionary2(191) = "German"
        ' Only lowercase "god" framed by delimiters is reported. "God" fails the binary
        ' comparison, and "gods" fails the frames because 's' follows.
        dictionary(192) = "god"
        dictionary2(192) = "God"
        dictionary(193) = "internet"
        dictionary2(193) = "Internet"
        dictionary(194) = "italian"
        dictionary2(194) = "Italian"
        dictionary(195) = "japanese"
        dictionary2(195) = "Japanese"
        dictionary(196) = "netherlands"
        dictionary2(196) = "Netherlands"
        dictionary(197) = "norwegian"
        dictionary2(197) = "Norwegian"
        ' Binary comparison plus whole-word frames mean every lowercase "polish" between
        ' delimiters is offered as "Polish", since the pass cannot tell the two senses apart.
        dictionary(198) = "polish"
        dictionary2(198) = "Polish"
        dictionary(199) = "portuguese"
        dictionary2(199) = "Portuguese"
        dictionary(200) = "republican"
        dictionary2(200) = "Republican"
        dictionary(201) = "romanian"
        dictionary2(201) = "Romanian"
        dictionary(202) = "russian"
        dictionary2(202) = "Russian"
        dictionary(203) = "spanish"
        dictionary2(203) = "Spanish"
        dictionary(204) = "swedish"
        dictionary2(204) = "Swedish"
        ' The weekday entries 205 to 211 lie inside 171 to 214. A weekday right after '.', '!' or
        ' '?' is left to the third pass, which offers it with its first letter capitalised.
        dictionary(205) = "monday"
        dictionary2(205) = "Monday"
        dictionary(206) = "tuesday"
        dictionary2(206) = "Tuesday"
        dictionary(207) = "wednesday"
        dictionary2(207) = "Wednesday"
        dictionary(208) = "thursday"
        dictionary2(208) = "Thursday"
        dictionary(209) = "friday"
        dictionary2(209) = "Friday"
        dictionary(210) = "saturday"
        dictionary2(210) = "Saturday"
        dictionary(211) = "sunday"
        dictionary2(211) = "Sunday"
        ' Entries 212 to 215 fall inside the case-sensitive block, so the lowercase and
        ' capitalised variants each need their own pair.
        dictionary(212) = "voila"
        dictionary2(212) = "voilà"
        dictionary(213) = "Voila"
        dictionary2(213) = "Voilà"
        dictionary(214) = "voilá"
        dictionary2(214) = "voilà"
        ' Entry 215 is inside the binary block but outside 171 to 214. "Voilá" after '.', '!' or
        ' '?' is still reported here, and d = 1 leaves its capital unchanged.
        dictionary(215) = "Voilá"
        dictionary2(215) = "Voilà"
        ' Entry 216 is back to text comparison, so "restorant" and "Restorant" both match.
        dictionary(216) = "restorant"
        dictionary2(216) = "restaurant"
        ' This correction is capitalised in the table. Under text comparison "febuary" and
        ' "Febuary" are both found, and both are offered as "February".
        dictionary(217) = "febuary"
        dictionary2(217) = "February"
        dictionary(218) = "busines"
        dictionary2(218) = "business"
        dictionary(219) = "envionment"
        dictionary2(219) = "environment"
        dictionary(220) = "enviroment"
        dictionary2(220) = "environment"
        dictionary(221) = "weired"
        dictionary2(221) = "weird"
        dictionary(222) = "paralel"
        dictionary2(222) = "parallel"
        dictionary(223) = "parralel"
        dictionary2(223) = "parallel"
        dictionary(224) = "exagerate"
        dictionary2(224) = "exaggerate"
        dictionary(225) = "exagerated"
        dictionary2(225) = "exaggerated"
        dictionary(226) = "exagerrate"
        dictionary2(226) = "exaggerate"
        dictionary(227) = "exagerrated"
        dictionary2(227) = "exaggerated"
        dictionary(228) = "consience"
        dictionary2(228) = "conscience"
        dictionary(229) = "convinient"
        dictionary2(229) = "convenient"
        dictionary(230) = "suposedly"
        dictionary2(230) = "supposedly"
        dictionary(231) = "supposdly"
        dictionary2(231) = "supposedly"
        dictionary(232) = "suposdly"
        dictionary2(232) = "supposedly"
        dictionary(233) = "harasment"
        dictionary2(233) = "harassment"
        dictionary(234) = "harrasment"
        dictionary2(234) = "harassment"
        dictionary(235) = "harassement"
        dictionary2(235) = "harassment"
        dictionary(236) = "sincerly"
        dictionary2(236) = "sincerely"
        dictionary(237) = "desperete"
        dictionary2(237) = "desperate"
        dictionary(238) = "despereted"
        dictionary2(238) = "desperated"
        dictionary(239) = "desperetion"
        dictionary2(239) = "desperation"
        dictionary(240) = "commitee"
        dictionary2(240) = "committee"
        dictionary(241) = "comittee"
        dictionary2(241) = "committee"
        dictionary(242) = "accomodation"
        dictionary2(242) = "accommodation"
        dictionary(243) = "acommodation"
        dictionary2(243) = "accommodation"
        dictionary(244) = "acomodation"
        dictionary2(244) = "accommodation"
        dictionary(245) = "accomodate"
        dictionary2(245) = "accommodate"
        dictionary(246) = "acommodate"
        dictionary2(246) = "accommodate"
        dictionary(247) = "acomodate"
        dictionary2(247) = "accommodate"
        dictionary(248) = "foregn"
        dictionary2(248) = "foreign"
        dictionary(249) = "prejodice"
        dictionary2(249) = "prejudice"
        dictionary(250) = "prejustice"
        dictionary2(250) = "prejudice"
        dictionary(251) = "definitly"
        dictionary2(251) = "definitely"
        dictionary(252) = "definetely"
        dictionary2(252) = "definitely"
        dictionary(253) = "definetly"
        dictionary2(253) = "definitely"
        dictionary(254) = "recipent"
        dictionary2(254) = "recipient"
        dictionary(255) = "recepient"
        dictionary2(255) = "recipient"
        dictionary(256) = "jewellry"
        dictionary2(256) = "jewelry"
        dictionary(257) = "likeihood"
        dictionary2(257) = "likelihood"
        dictionary(258) = "likehood"
        dictionary2(258) = "likelihood"
        dictionary(259) = "embarrassement"
        dictionary2(259) = "embarrassment"
        dictionary(260) = "eqotion"
        dictionary2(260) = "equation"
        dictionary(261) = "eqoution"
        dictionary2(261) = "equation"
        dictionary(262) = "enornmous"
        dictionary2(262) = "enormous"
        dictionary(263) = "enornomous"
        dictionary2(263) = "enormous"
        dictionary(264) = "rehersal"
        dictionary2(264) = "rehearsal"
        dictionary(265) = "reherse"
        dictionary2(265) = "rehearse"
        dictionary(266) = "equotion"
        dictionary2(266) = "equation"
        dictionary(267) = "eqation"
        dictionary2(267) = "equation"
        dictionary(268) = "noteable"
        dictionary2(268) = "notable"
        dictionary(269) = "preceed"
        dictionary2(269) = "precede"
        dictionary(270) = "surburb"
        dictionary2(270) = "suburb"
        dictionary(271) = "surburbs"
        dictionary2(271) = "suburbs"
        ' Text comparison plus whole-word frames mean every " loose " or " Loose " in the text is
        ' offered as "lose".
        dictionary(272) = "loose"
        dictionary2(272) = "lose"
        ' The correction is one character shorter than the wrong form, but the selection length
        ' comes from dictionary(w). The five characters of "allot" are selected and "a lot" is
        ' shown.
        dictionary(273) = "allot"
        dictionary2(273) = "a lot"
        dictionary(274) = "judgement"
        dictionary2(274) = "judgment"
        dictionary(275) = "definate"
        dictionary2(275) = "definite"
        dictionary(276) = "foward"
        dictionary2(276) = "forward"
        dictionary(277) = "belive"
        dictionary2(277) = "believe"
        dictionary(278) = "grammer"
        dictionary2(278) = "grammar"
        dictionary(279) = "buisness"
        dictionary2(279) = "business"
        dictionary(280) = "referance"
        dictionary2(280) = "reference"
        dictionary(281) = "familar"
        dictionary2(281) = "familiar"
        dictionary(282) = "millenium"
        dictionary2(282) = "millennium"
        dictionary(283) = "definately"
        dictionary2(283) = "definitely"
        dictionary(284) = "irresistable"
        dictionary2(284) = "irresistible"
        dictionary(285) = "concious"
        dictionary2(285) = "conscious"
        dictionary(286) = "beggining"
        dictionary2(286) = "beginning"
        dictionary(287) = "peice"
        dictionary2(287) = "piece"
        dictionary(288) = "writting"
        dictionary2(288) = "writing"
        dictionary(289) = "happend"
        dictionary2(289) = "happened"
        dictionary(290) = "wierd"
        dictionary2(290) = "weird"
        dictionary(291) = "paralell"
        dictionary2(291) = "parallel"
        dictionary(292) = "compleet"
        dictionary2(292) = "complete"
        dictionary(293) = "wich"
        dictionary2(293) = "which"
        dictionary(294) = "fourty"
        dictionary2(294) = "forty"
        dictionary(295) = "twelth"
        dictionary2(295) = "twelfth"
        dictionary(296) = "occurence"
        dictionary2(296) = "occurrence"
        dictionary(297) = "occurr"
        dictionary2(297) = "occur"
        dictionary(298) = "ocured"
        dictionary2(298) = "occurred"
        dictionary(299) = "ocure"
        dictionary2(299) = "occur"
        dictionary(300) = "ocurred"
        dictionary2(300) = "occurred"
        dictionary(301) = "ocurence"
        dictionary2(301) = "occurrence"
        dictionary(302) = "ocurrence"
        dictionary2(302) = "occurrence"
        dictionary(303) = "excercise"
        dictionary2(303) = "exercise"
        ' The index alone sets the scan order, not the order of these lines. Entry 372 is searched
        ' last, after 371, and the first-pass percentage reaches 100 only on it.
        dictionary(372) = "excercises"
        dictionary2(372) = "exercises"
        ' Indices continue at 304 right after 303. With the English table every index from 1 to
        ' 372 is filled, so the empty-entry exit never ends the English first pass early.
        dictionary(304) = "symphaty"
        dictionary2(304) = "sympathy"
        dictionary(305) = "symphatic"
        dictionary2(305) = "sympathetic"
        dictionary(306) = "symphatical"
        dictionary2(306) = "sympathical"
        dictionary(307) = "symphathy"
        dictionary2(307) = "sympathy"
        dictionary(308) = "symphathic"
        dictionary2(308) = "sympathetic"
        dictionary(309) = "symphathical"
        dictionary2(309) = "sympathical"
        dictionary(310) = "renowed"
        dictionary2(310) = "renowned"
        dictionary(311) = "allright"
        dictionary2(311) = "alright"
        dictionary(312) = "alot"
        dictionary2(312) = "a lot"
        dictionary(313) = "amatuer"
        dictionary2(313) = "amateur"
        dictionary(314) = "beleive"
        dictionary2(314) = "believe"
        dictionary(315) = "dilema"
        dictionary2(315) = "dilemma"
        dictionary(316) = "facinating"
        dictionary2(316) = "fascinating"
        dictionary(317) = "forfiet"
        dictionary2(317) = "forfeit"
        dictionary(318) = "gratefull"
        dictionary2(318) = "grateful"
        dictionary(319) = "greatful"
        dictionary2(319) = "grateful"
        dictionary(320) = "guage"
        dictionary2(320) = "gauge"
        dictionary(321) = "heirarchy"
        dictionary2(321) = "hierarchy"
        dictionary(322) = "humerous"
        dictionary2(322) = "humorous"
        dictionary(323) = "independance"
        dictionary2(323) = "independence"
        dictionary(324) = "lisense"
        dictionary2(324) = "license"
        dictionary(325) = "milennium"
        dictionary2(325) = "millennium"
        dictionary(326) = "noticible"
        dictionary2(326) = "noticeable"
        dictionary(327) = "occuring"
        dictionary2(327) = "occurring"
        dictionary(328) = "pavillion"
        dictionary2(328) = "pavilion"
        dictionary(329) = "practise"
        dictionary2(329) = "practice"
        dictionary(330) = "pronounciation"
        dictionary2(330) = "pronunciation"
        dictionary(331) = "publically"
        dictionary2(331) = "publicly"
        dictionary(332) = "relevent"
        dictionary2(332) = "relevant"
        dictionary(333) = "seperate"
        dictionary2(333) = "separate"
        dictionary(334) = "airplaine"
        dictionary2(334) = "airplane"
        dictionary(335) = "airplain"
        dictionary2(335) = "airplane"
        ' Short wrong forms are only safe because of the frames. " yuo " needs a delimiter on both
        ' sides, so the letters inside longer words are never selected.
        dictionary(336) = "yuo"
        dictionary2(336) = "you"
        dictionary(337) = "yuor"
        dictionary2(337) = "your"
        dictionary(338) = "teh"
        dictionary2(338) = "the"
        dictionary(339) = "hsi"
        dictionary2(339) = "his"
        dictionary(340) = "hres"
        dictionary2(340) = "hers"
        dictionary(341) = "hre"
        dictionary2(341) = "her"
        dictionary(342) = "hmi"
        dictionary2(342) = "him"
        ' The leading delimiter keeps "eth" off words that end in it. In "Beth " the character
        ' before 'e' is 'B', so no frame starting with a space or bracket matches.
        dictionary(343) = "eth"
        dictionary2(343) = "the"
        dictionary(344) = "wellcome"
        dictionary2(344) = "welcome"
        ' Entry 344 already matches "Wellcome" under text comparison and offers "welcome". When
        ' entry 345 then finds the same position, it equals bz1 and is passed over, provided no
        ' other hit was shown in between.
        dictionary(345) = "Wellcome"
        dictionary2(345) = "Welcome"
        dictionary(346) = "neccesary"
        dictionary2(346) = "necessary"
        ' Although written with a capital, entry 347 compares as text, so "resteurant" also
        ' matches it and is offered "Restaurant".
        dictionary(347) = "Resteurant"
        dictionary2(347) = "Restaurant"
        dictionary(348) = "managment"
        dictionary2(348) = "management"
        dictionary(349) = "resistence"
        dictionary2(349) = "resistance"
        dictionary(350) = "embarassment"
        dictionary2(350) = "embarrassment"
        dictionary(351) = "embarassing"
        dictionary2(351) = "embarrassing"
        dictionary(352) = "pubically"
        dictionary2(352) = "publicly"
        dictionary(353) = "supercede"
        dictionary2(353) = "supersede"
        dictionary(354) = "becuase"
        dictionary2(354) = "because"
        dictionary(355) = "disapointed"
        dictionary2(355) = "disappointed"
        dictionary(356) = "dissappointed"
        dictionary2(356) = "disappointed"
        dictionary(357) = "dissapointed"
        dictionary2(357) = "disappointed"
        dictionary(358) = "disapointing"
        dictionary2(358) = "disappointing"
        dictionary(359) = "dissappointing"
        dictionary2(359) = "disappointing"
        dictionary(360) = "dissapointing"
        dictionary2(360) = "disappointing"
        dictionary(361) = "restarant"
        dictionary2(361) = "restaurant"
        dictionary(362) = "accross"
        dictionary2(362) = "across"
        dictionary(363) = "perserverance"
        dictionary2(363) = "perseverance"
        dictionary(364) = "posession"
        dictionary2(364) = "possession"
        dictionary(365) = "comming"
        dictionary2(365) = "coming"
        dictionary(366) = "compell"
        dictionary2(366) = "compel"
        dictionary(367) = "contant"
        dictionary2(367) = "content"
        dictionary(368) = "transscript"
        dictionary2(368) = "transcript"
        dictionary(369) = "transscripts"
        dictionary2(369) = "transcripts"
        dictionary(370) = "transscribe"
        dictionary2(370) = "transcribe"
        ' Entries 368 to 371 differ only in their endings. The trailing delimiter makes each form
        ' match only itself, for example " transscripts " only entry 369.
        dictionary(371) = "transscribed"
        dictionary2(371) = "transcribed"
        ' Suchen_DE runs the same passes over the German table.
        If germanTable = 1 Then fillGermanTable(dictionary, dictionary2)

        ' lang.Text = "1" selects the English texts; any other value gives the German ones. The
        ' same test is repeated for every message below.
        If Form3.lang.Text = "1" Then Label1.Text = "Review 0 % complete." Else Label1.Text = "Prüfung zu 0 % abgeschlossen."
        ' Besides painting the label, DoEvents delivers any pending close request.
        ' Form4_FormClosing then cancels that request and sets abbruch to 1, so the check below
        ' ends the review before any pass runs.
        Application.DoEvents()

        ' abbruch may already be 1 when the method starts. Then nothing is scanned, the finished
        ' message is skipped and the form still closes.
        If abbruch = 1 Then GoTo 30

        ' Holds the whole-number percentage shown after each word. It is assigned from Fix of a
        ' late-bound Double, so the value converts to Integer on assignment.
        Dim Catch_words_Number As Integer = 0
        ' First pass. w walks the table in index order, which is also the order in which hits are
        ' offered.
        For w = 1 To 372
            ' The German table is shorter; its first empty entry ends the first pass.
            If dictionary(w) = "" Then Exit For
            ' This Do body runs exactly once, since Loop While 0 = 1 is never true. It exists so
            ' GoTo 12 can jump to the end of the body and continue with the next w.
            Do
                ' A case-insensitive pre-check on the whole text. If the wrong form does not occur
                ' at all, the 21 frame searches are skipped. It can only rule words out, so for
                ' the case-sensitive block a hit here may still lead to no report.
                If InStr(1, Form2.RichTextBox1.Text, dictionary(w), CompareMethod.Text) > 0 Then
                    ' j is a plain Integer reset to frame 1 for every word that passes the
                    ' pre-check. The frames of one word are tried in the fixed order 1 to 21.
                    Dim j As Integer = 1
                    ' j selects one of 21 delimiter frames around the word; for example, j = 1
                    ' looks for " teh " and j = 8 for "(teh)". Every occurrence for one j is
                    ' worked off before j advances.
                    Do
5:                      ri = Form2.RichTextBox1.SelectionStart + 1
                        ' ri, set just above, converts the 0-based SelectionStart into InStr's
                        ' 1-based start. After a hit the selection starts at the word, one past
                        ' the hit's leading delimiter, so a search from there cannot return that
                        ' same hit. When control comes back through GoTo 5, the search resumes
                        ' from wherever the selection then starts.
                        Form2.RichTextBox1.SelectionLength = 0
                        ' Clearing i before the frame tests means that for j = 13 to 15 in the
                        ' binary branch the result is 0, not whatever the previous search found.
                        i = 0

                        ' Entries 168 to 215 use binary comparison, so only the exact lowercase
                        ' spelling matches and a word already capitalised, such as "June", is not
                        ' reported. Frames 13 to 15 (hyphens) are not set in this branch, so i
                        ' stays 0 for those j and they find nothing.
                        If w >= 168 And w <= 215 Then
                            ' Every frame needs a character before and after the word. A wrong
                            ' form at the very first position of the text, or at its very end with
                            ' nothing after it, is never found.
                            If j = 1 Then i = InStr(ri, Form2.RichTextBox1.Text, " " & dictionary(w) & " ", Microsoft.VisualBasic.CompareMethod.Binary)
                            If j = 2 Then i = InStr(ri, Form2.RichTextBox1.Text, " " & dictionary(w) & ".", Microsoft.VisualBasic.CompareMethod.Binary)
                            If j = 3 Then i = InStr(ri, Form2.RichTextBox1.Text, " " & dictionary(w) & ":", Microsoft.VisualBasic.CompareMethod.Binary)
                            If j = 4 Then i = InStr(ri, Form2.RichTextBox1.Text, " " & dictionary(w) & "!", Microsoft.VisualBasic.CompareMethod.Binary)
                            If j = 5 Then i = InStr(ri, Form2.RichTextBox1.Text, " " & dictionary(w) & "?", Microsoft.VisualBasic.CompareMethod.Binary)
                            If j = 6 Then i = InStr(ri, Form2.RichTextBox1.Text, " " & dictionary(w) & ";", Microsoft.VisualBasic.CompareMethod.Binary)
                            If j = 7 Then i = InStr(ri, Form2.RichTextBox1.Text, "(" & dictionary(w) & " ", Microsoft.VisualBasic.CompareMethod.Binary)
                            If j = 8 Then i = InStr(ri, Form2.RichTextBox1.Text, "(" & dictionary(w) & ")", Microsoft.VisualBasic.CompareMethod.Binary)
                            If j = 9 Then i = InStr(ri, Form2.RichTextBox1.Text, " " & dictionary(w) & ")", Microsoft.VisualBasic.CompareMethod.Binary)
                            If j = 10 Then i = InStr(ri, Form2.RichTextBox1.Text, "[" & dictionary(w) & " ", Microsoft.VisualBasic.CompareMethod.Binary)
                            If j = 11 Then i = InStr(ri, Form2.RichTextBox1.Text, "[" & dictionary(w) & "]", Microsoft.VisualBasic.CompareMethod.Binary)
                            If j = 12 Then i = InStr(ri, Form2.RichTextBox1.Text, " " & dictionary(w) & "]", Microsoft.VisualBasic.CompareMethod.Binary)
                            ' Chr(34) is the double quote. Frames 16 to 18 catch a wrong form
                            ' opening a quotation, standing alone in quotes, or closing one.
                            If j = 16 Then i = InStr(ri, Form2.RichTextBox1.Text, Chr(34) & dictionary(w) & " ", Microsoft.VisualBasic.CompareMethod.Binary)
                            If j = 17 Then i = InStr(ri, Form2.RichTextBox1.Text, Chr(34) & dictionary(w) & Chr(34), Microsoft.VisualBasic.CompareMethod.Binary)
                            If j = 18 Then i = InStr(ri, Form2.RichTextBox1.Text, " " & dictionary(w) & Chr(34), Microsoft.VisualBasic.CompareMethod.Binary)
                            If j = 19 Then i = InStr(ri, Form2.RichTextBox1.Text, " " & dictionary(w) & ",", Microsoft.VisualBasic.CompareMethod.Binary)
                            ' Frame 20 accepts an underscore right after the word, as in " teh_".
                            If j = 20 Then i = InStr(ri, Form2.RichTextBox1.Text, " " & dictionary(w) & "_", Microsoft.VisualBasic.CompareMethod.Binary)
                            ' Frame 21 finds a wrong form at the start of a line. In "x" & Chr(10)
                            ' & "teh y" the line feed is at position 2, and SelectionStart = 2
                            ' selects the 't'.
                            If j = 21 Then i = InStr(ri, Form2.RichTextBox1.Text, Chr(10) & dictionary(w) & " ", Microsoft.VisualBasic.CompareMethod.Binary)


                        Else
                            ' All other entries compare as text, so any capitalisation of the
                            ' wrong form matches; for example, " Recieve " is found by entry 117.
                            ' The suggestion comes from dictionary2, not from the matched text.
                            If j = 1 Then i = InStr(ri, Form2.RichTextBox1.Text, " " & dictionary(w) & " ", CompareMethod.Text)
                            ' These are the same frames as in the binary branch, plus the hyphen
                            ' frames 13 to 15, compared as text.
                            If j = 2 Then i = InStr(ri, Form2.RichTextBox1.Text, " " & dictionary(w) & ".", CompareMethod.Text)
                            If j = 3 Then i = InStr(ri, Form2.RichTextBox1.Text, " " & dictionary(w) & ":", CompareMethod.Text)
                            If j = 4 Then i = InStr(ri, Form2.RichTextBox1.Text, " " & dictionary(w) & "!", CompareMethod.Text)
                            If j = 5 Then i = InStr(ri, Form2.RichTextBox1.Text, " " & dictionary(w) & "?", CompareMethod.Text)
                            If j = 6 Then i = InStr(ri, Form2.RichTextBox1.Text, " " & dictionary(w) & ";", CompareMethod.Text)
                            If j = 7 Then i = InStr(ri, Form2.RichTextBox1.Text, "(" & dictionary(w) & " ", CompareMethod.Text)
                            If j = 8 Then i = InStr(ri, Form2.RichTextBox1.Text, "(" & dictionary(w) & ")", CompareMethod.Text)
                            If j = 9 Then i = InStr(ri, Form2.RichTextBox1.Text, " " & dictionary(w) & ")", CompareMethod.Text)
                            If j = 10 Then i = InStr(ri, Form2.RichTextBox1.Text, "[" & dictionary(w) & " ", CompareMethod.Text)
                            If j = 11 Then i = InStr(ri, Form2.RichTextBox1.Text, "[" & dictionary(w) & "]", CompareMethod.Text)
                            If j = 12 Then i = InStr(ri, Form2.RichTextBox1.Text, " " & dictionary(w) & "]", CompareMethod.Text)
                            ' The hyphen frames cover compounds. In "x-teh y" frame 13 finds "-teh
                            ' " at position 2; in "a-teh-b" frame 14 matches.
                            If j = 13 Then i = InStr(ri, Form2.RichTextBox1.Text, "-" & dictionary(w) & " ", CompareMethod.Text)
                            If j = 14 Then i = InStr(ri, Form2.RichTextBox1.Text, "-" & dictionary(w) & "-", CompareMethod.Text)
                            If j = 15 Then i = InStr(ri, Form2.RichTextBox1.Text, " " & dictionary(w) & "-", CompareMethod.Text)
                            If j = 16 Then i = InStr(ri, Form2.RichTextBox1.Text, Chr(34) & dictionary(w) & " ", CompareMethod.Text)
                            If j = 17 Then i = InStr(ri, Form2.RichTextBox1.Text, Chr(34) & dictionary(w) & Chr(34), CompareMethod.Text)
                            If j = 18 Then i = InStr(ri, Form2.RichTextBox1.Text, " " & dictionary(w) & Chr(34), CompareMethod.Text)
                            If j = 19 Then i = InStr(ri, Form2.RichTextBox1.Text, " " & dictionary(w) & ",", CompareMethod.Text)
                            If j = 20 Then i = InStr(ri, Form2.RichTextBox1.Text, " " & dictionary(w) & "_", CompareMethod.Text)
                            If j = 21 Then i = InStr(ri, Form2.RichTextBox1.Text, Chr(10) & dictionary(w) & " ", CompareMethod.Text)

                        End If


                        ' d is 1 when the match follows sentence-ending punctuation. It is reset
                        ' for every search, so one hit's flag never carries into the next.
                        Dim d As Integer = 0
                        ' i is Object, so this test and the ones below are late bound. An InStr
                        ' miss gives 0 and skips the punctuation check.
                        If i > 0 Then
                            ' Left(text, i - 1) is everything before the leading delimiter, so its
                            ' last character is the one just ahead of it. Example: in "end. june "
                            ' the frame " june " starts at 5, Left gives "end." and the hit is
                            ' dropped. For entries 171 to 214 such hits are discarded; the
                            ' sentence-start pass below searches for '. ', '! ' and '? ' followed
                            ' by a lowercase letter. When the frame starts at position 1, Left
                            ' returns "" and nothing is dropped.
                            If w >= 171 And w <= 214 Then
                                ' For a frame that opens with '(' or '[', the character tested is
                                ' the one before the bracket. In "end.(june)" Left(text, i - 1)
                                ' ends with '.', so the hit is dropped.
                                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i - 1), 1) = "." Then i = 0
                                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i - 1), 1) = "!" Then i = 0
                                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i - 1), 1) = "?" Then i = 0
                            Else

                                ' Outside 171 to 214, a hit after '.', '!' or '?' is kept, and d =
                                ' 1 makes the suggestion start with a capital.
                                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i - 1), 1) = "." Then d = 1
                                ' Example: in "wow! teh end" frame " teh " starts at 5, and
                                ' Left(text, 4) = "wow!". So d = 1 and entry 338 is offered as
                                ' "The".
                                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i - 1), 1) = "!" Then d = 1
                                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i - 1), 1) = "?" Then d = 1

                            End If
                        End If

                        ' An entry with an empty correction is never reported, whatever the text
                        ' contains.
                        If dictionary2(w) = "" Then
                            ' Neither table as filled here pairs a wrong form with an empty
                            ' correction, so this test only matters for entries added later.
                            i = 0
                        End If

                        ' bz1 remembers the position of the last hit shown. A hit at that same
                        ' position is passed over, and control falls through to the next frame
                        ' instead of reopening the dialog. bz1 is never reset in this method, so
                        ' the rule holds across words and frames.
                        If i = bz1 Then
                        ElseIf i > 0 Then
                            ' Stored before the dialog opens, so the GoTo 5 search after it, and
                            ' any later word that lands on the same position, is passed over.
                            bz1 = i
                            ' i is the 1-based position of the leading delimiter, which equals the
                            ' 0-based index of the word's first letter. Example: in "a teh b" the
                            ' frame " teh " is found at 2, and SelectionStart = 2 puts the
                            ' selection on the 't'. The length covers the wrong form only, so the
                            ' delimiters stay outside the selection.
                            Form2.RichTextBox1.SelectionStart = i
                            ' The length comes from the table, not from the text. Text comparison
                            ' only matches text of equal length, so "ReCieve" selects exactly
                            ' seven characters and "in may" selects six.
                            Form2.RichTextBox1.SelectionLength = Microsoft.VisualBasic.Len(dictionary(w))
                            ' d can only be 1 for entries outside 171 to 214. Inside that range a
                            ' hit after '.', '!' or '?' was already set to 0, so no capitalised
                            ' suggestion arises for it.
                            If d = 1 Then
                                ' Upper-cases only the first letter of the correction; for
                                ' example, "recieve" after "end. " is offered as "Receive".
                                ' dictionary2 is never empty here because of the check above, so
                                ' Len - 1 is not negative.
                                Form8.Label3.Text = Microsoft.VisualBasic.Left(Microsoft.VisualBasic.UCase(dictionary2(w)), 1) & Microsoft.VisualBasic.Right(dictionary2(w), Microsoft.VisualBasic.Len(dictionary2(w)) - 1)
                            Else
                                ' The correction is shown as stored. "RECIEVE" in mid-sentence is
                                ' offered as "receive", because only the first letter is ever
                                ' changed, and only when d = 1.
                                Form8.Label3.Text = dictionary2(w)
                            End If

                            ' initForm runs before ShowDialog. ShowDialog blocks until Form8
                            ' closes, and Refresh then repaints this form.
                            Form8.initForm()
                            ' Everything Form8 does with the selection happens inside this
                            ' blocking call. Afterwards this method reads only ignoreWord and
                            ' abbruch before it searches again.
                            Form8.ShowDialog()
                            ' Refresh only repaints. Unlike DoEvents it processes no queued
                            ' messages, so a close request waits until the next DoEvents.
                            Me.Refresh()

                            ' When ignoreWord is 1 after the dialog, it is cleared and the
                            ' remaining frames of this word are skipped through GoTo 12. That path
                            ' also skips the progress update and the cancel checks for this word,
                            ' so abbruch is next read with a later word.
                            If ignoreWord = 1 Then
                                ' Cleared at once so that the next word's hits are not skipped as
                                ' well.
                                ignoreWord = 0
                                ' Moving the selection to 0 makes the next word's first search at
                                ' label 5 start at position 1.
                                Form2.RichTextBox1.SelectionStart = 0
                                Form2.RichTextBox1.SelectionLength = 0
                                ' Label 12 sits at the end of the Do body, so Loop While 0 = 1
                                ' falls through and Next w takes the next word.
                                GoTo 12
                            End If

                            ' A cancel goes straight to label 30, skipping the remaining passes
                            ' and the finished message.
                            If abbruch = 1 Then GoTo 30

                            ' Repeats the same frame from the current selection, so every
                            ' occurrence in this frame is offered before j advances.
                            GoTo 5
                        End If
10:                     Form2.RichTextBox1.SelectionStart = 0
                        ' Each new frame scans from the top of the text again.
                        Form2.RichTextBox1.SelectionLength = 0
                        ' j only advances when the current frame yields no new hit, either i = 0
                        ' or i equal to bz1. So each frame is exhausted before the next is tried.
                        j = j + 1
                        ' After frame 21 the Do loop ends, and control reaches the progress update
                        ' for this word.
                        If j > 21 Then Exit Do
                    Loop
                End If
                ' This percentage covers the first pass only: Fix(w * 100 / 372). For example,
                ' w = 186 gives 50 and w = 372 gives 100. The clamp keeps it at most 100. The
                ' later passes show text instead of a percentage.
                Catch_words_Number = Fix(w * 100 / 372)
                ' For w from 1 to 372, Fix(w * 100 / 372) stays between 0 and 100. The clamp only
                ' takes effect if the loop bound is raised without changing 372 in this formula.
                If Catch_words_Number > 100 Then Catch_words_Number = 100
                ' Str puts a leading space before a non-negative number, which supplies the gap in
                ' "Review 49 % complete.".
                If Form3.lang.Text = "1" Then Label1.Text = "Review" & Microsoft.VisualBasic.Str(Catch_words_Number) & " % complete." Else Label1.Text = "Prüfung zu" & Microsoft.VisualBasic.Str(Catch_words_Number) & " % abgeschlossen."
                ' DoEvents processes pending UI messages, so the label repaints and any handler
                ' that sets abbruch runs before the check that follows.
                Application.DoEvents()
                ' With the German table, w = 47 is empty and ends the loop. Unless an ignore
                ' skipped that update, the last percentage shown is Fix(46 * 100 / 372) = 12
                ' before the second pass replaces the label.
                If abbruch = 1 Then GoTo 30
12:
            Loop While 0 = 1
        Next w

        ' Second pass: 70 fixed patterns of a digit joined to a word or split from a suffix. From
        ' here on only Refresh is called, which repaints without processing other messages, so
        ' abbruch is read only after a dialog closes.
        If Form3.lang.Text = "1" Then Label1.Text = "Reviewing number and word combinations..." Else Label1.Text = "Prüfung von Zahl- und Wort-Kombinationen..."
        ' Refresh paints the new text at once. No percentage is shown from here on.
        Me.Refresh()

        ' Here w indexes the pattern list below, not the dictionary. Each w sets letzterfehler
        ' (the text searched, in any case) and searchStr2 (the suggestion).
        For w = 1 To 70
15:         ri = Form2.RichTextBox1.SelectionStart + 1
            ' As in the first pass, the search resumes one past the 0-based selection start.
            Form2.RichTextBox1.SelectionLength = 0
            i = 0

            ' Suffix patterns end in a space, so both the selection and the suggestion include
            ' that trailing space; for example, "5-th " is offered as "5th ".
            If w = 1 Then letzterfehler = "0year" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "0 year"
            ' These patterns have no leading delimiter, so "2years" also matches inside "12years".
            ' The selection then starts at the '2' and covers six characters.
            If w = 2 Then letzterfehler = "1years" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "1 years"
            If w = 3 Then letzterfehler = "2years" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "2 years"
            If w = 4 Then letzterfehler = "3years" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "3 years"
            If w = 5 Then letzterfehler = "4years" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "4 years"
            If w = 6 Then letzterfehler = "5years" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "5 years"
            If w = 7 Then letzterfehler = "6years" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "6 years"
            If w = 8 Then letzterfehler = "7years" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "7 years"
            If w = 9 Then letzterfehler = "8years" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "8 years"
            If w = 10 Then letzterfehler = "9years" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "9 years"
            ' Every text that matches "0years" at w = 11 also contains "0year", which w = 1
            ' searches first. The selection for w = 1 covers five characters and leaves the
            ' trailing 's' outside.
            If w = 11 Then letzterfehler = "0years" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "0 years"
            ' This pass has no bz1-style memory. One place in the text can be offered again by a
            ' later pattern for as long as it still contains that pattern.
            If w = 12 Then letzterfehler = "1year" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "1 year"
            If w = 13 Then letzterfehler = "2year" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "2 year"
            If w = 14 Then letzterfehler = "3year" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "3 year"
            If w = 15 Then letzterfehler = "4year" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "4 year"
            If w = 16 Then letzterfehler = "5year" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "5 year"
            If w = 17 Then letzterfehler = "6year" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "6 year"
            If w = 18 Then letzterfehler = "7year" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "7 year"
            If w = 19 Then letzterfehler = "8year" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "8 year"
            If w = 20 Then letzterfehler = "9year" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "9 year"
            ' Example: "5percent" is found at the '5' and offered as "5 percent", with eight
            ' characters selected.
            If w = 21 Then letzterfehler = "1percent" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "1 percent"
            If w = 22 Then letzterfehler = "2percent" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "2 percent"
            If w = 23 Then letzterfehler = "3percent" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "3 percent"
            If w = 24 Then letzterfehler = "4percent" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "4 percent"
            If w = 25 Then letzterfehler = "5percent" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "5 percent"
            If w = 26 Then letzterfehler = "6percent" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "6 percent"
            If w = 27 Then letzterfehler = "7percent" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "7 percent"
            If w = 28 Then letzterfehler = "8percent" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "8 percent"
            If w = 29 Then letzterfehler = "9percent" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "9 percent"
            If w = 30 Then letzterfehler = "0percent" : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "0 percent"
            ' The pattern ends in a space, so "the 1990-s were" matches "0-s " at the last '0'.
            ' Four characters are selected and "0s " is offered.
            If w = 31 Then letzterfehler = "1-s " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "1s "
            If w = 32 Then letzterfehler = "2-s " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "2s "
            If w = 33 Then letzterfehler = "3-s " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "3s "
            If w = 34 Then letzterfehler = "4-s " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "4s "
            If w = 35 Then letzterfehler = "5-s " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "5s "
            If w = 36 Then letzterfehler = "6-s " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "6s "
            If w = 37 Then letzterfehler = "7-s " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "7s "
            If w = 38 Then letzterfehler = "8-s " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "8s "
            If w = 39 Then letzterfehler = "9-s " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "9s "
            If w = 40 Then letzterfehler = "0-s " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "0s "
            ' The spaced form works the same way. In "the 1990 s were" the pattern "0 s " matches
            ' and is offered as "0s ".
            If w = 41 Then letzterfehler = "1 s " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "1s "
            If w = 42 Then letzterfehler = "2 s " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "2s "
            If w = 43 Then letzterfehler = "3 s " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "3s "
            If w = 44 Then letzterfehler = "4 s " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "4s "
            If w = 45 Then letzterfehler = "5 s " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "5s "
            If w = 46 Then letzterfehler = "6 s " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "6s "
            If w = 47 Then letzterfehler = "7 s " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "7s "
            If w = 48 Then letzterfehler = "8 s " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "8s "
            If w = 49 Then letzterfehler = "9 s " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "9s "
            If w = 50 Then letzterfehler = "0 s " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "0s "
            ' Only the last digit is part of the match. In "21-th " the pattern "1-th " selects
            ' five characters from the '1' and offers "1th ".
            If w = 51 Then letzterfehler = "1-th " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "1th "
            If w = 52 Then letzterfehler = "2-th " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "2th "
            If w = 53 Then letzterfehler = "3-th " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "3th "
            If w = 54 Then letzterfehler = "4-th " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "4th "
            If w = 55 Then letzterfehler = "5-th " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "5th "
            If w = 56 Then letzterfehler = "6-th " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "6th "
            If w = 57 Then letzterfehler = "7-th " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "7th "
            If w = 58 Then letzterfehler = "8-th " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "8th "
            If w = 59 Then letzterfehler = "9-th " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "9th "
            If w = 60 Then letzterfehler = "0-th " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "0th "
            ' Example: "4 th place" matches "4 th " at the '4' and is offered as "4th ".
            If w = 61 Then letzterfehler = "1 th " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "1th "
            If w = 62 Then letzterfehler = "2 th " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "2th "
            If w = 63 Then letzterfehler = "3 th " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "3th "
            If w = 64 Then letzterfehler = "4 th " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "4th "
            If w = 65 Then letzterfehler = "5 th " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "5th "
            If w = 66 Then letzterfehler = "6 th " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "6th "
            If w = 67 Then letzterfehler = "7 th " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "7th "
            If w = 68 Then letzterfehler = "8 th " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "8th "
            If w = 69 Then letzterfehler = "9 th " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "9th "
            ' w = 70 is the last pattern, so after its hits are worked off the pass moves on to
            ' sentence starts.
            If w = 70 Then letzterfehler = "0 th " : i = InStr(ri, Form2.RichTextBox1.Text, letzterfehler, CompareMethod.Text) : searchStr2 = "0th "

            ' A miss, InStr giving 0, goes straight to label 20, which resets the selection for
            ' the next pattern.
            If i > 0 Then
                ' Unlike the first pass, these patterns have no leading delimiter, so the match
                ' itself starts at i and its 0-based start is i - 1. Example: in "in 5years" the
                ' match is at 4, and SelectionStart 3 selects the '5'.
                Form2.RichTextBox1.SelectionStart = i - 1
                ' The selection length is the pattern's own length, for example five for "5year"
                ' and four for "1-s " including its trailing space.
                Form2.RichTextBox1.SelectionLength = Microsoft.VisualBasic.Len(letzterfehler)
                ' Only Label3 is set in this pass, and Form8.initForm is not called before this
                ' dialog.
                Form8.Label3.Text = searchStr2
                ' After the dialog ignoreWord is tested before abbruch. If both are 1, the ignore
                ' branch wins and the cancel is only seen after the next dialog in this method.
                Form8.ShowDialog()
                Me.Refresh()
                ' On ignore, the remaining matches of this pattern are skipped and the next w
                ' starts from the top.
                If ignoreWord = 1 Then ignoreWord = 0 : GoTo 20
                ' A cancel skips the rest of this pass, the third pass and the finished message.
                If abbruch = 1 Then GoTo 30
                ' SelectionStart = i is one character past the match start. So the GoTo 15 search
                ' begins after this match and moves on to the next occurrence of the same pattern.
                Form2.RichTextBox1.SelectionStart = i

                ' Label 15 recomputes ri from the selection just set and reruns only the If for
                ' the current w, because w has not changed.
                GoTo 15
            End If
20:         Form2.RichTextBox1.SelectionStart = 0
            ' Reset so the next pattern scans from the top.
            Form2.RichTextBox1.SelectionLength = 0

        Next w

        ' The third pass reports no percentage either. This label stays until the finished text
        ' below, or until the form closes.
        If Form3.lang.Text = "1" Then Label1.Text = "Check capitalization at the beginning of a sentence..." Else Label1.Text = "Prüfung von Großschreibung am Satzanfang..."
        Me.Refresh()

        ' Third pass: j picks the sentence end ('. ', '! ' or '? '), and w the lowercase letter
        ' after it. The comparison is binary, so only a lowercase letter after the space is a hit.
        For j = 1 To 3

            ' j is the outer loop, so every '. ' hit for all 44 letters is offered before any '! '
            ' hit. Hits are grouped by punctuation and letter, not by their order in the text.
            For w = 1 To 44
                ' The selection is reset here, but the search start at label 25 comes from
                ' Position, not from the selection. Position carries the resume point between hits
                ' and is set back to 0 once a letter has no more hits.
                Form2.RichTextBox1.SelectionStart = 0
25:             ri = Position + 1
                ' Only the search start comes from Position. The selection set below on a hit does
                ' not affect where the next search begins.
                Form2.RichTextBox1.SelectionLength = 0
                i = 0

                ' Only these 44 lowercase letters are checked. A sentence that starts with any
                ' other character, such as a digit or 'ß', is never reported.
                If w = 1 Then bz2 = "a"
                If w = 2 Then bz2 = "b"
                If w = 3 Then bz2 = "c"
                If w = 4 Then bz2 = "d"
                If w = 5 Then bz2 = "e"
                If w = 6 Then bz2 = "f"
                If w = 7 Then bz2 = "g"
                If w = 8 Then bz2 = "h"
                If w = 9 Then bz2 = "i"
                If w = 10 Then bz2 = "j"
                If w = 11 Then bz2 = "k"
                If w = 12 Then bz2 = "l"
                If w = 13 Then bz2 = "m"
                If w = 14 Then bz2 = "n"
                If w = 15 Then bz2 = "o"
                If w = 16 Then bz2 = "p"
                If w = 17 Then bz2 = "q"
                If w = 18 Then bz2 = "r"
                If w = 19 Then bz2 = "s"
                If w = 20 Then bz2 = "t"
                If w = 21 Then bz2 = "u"
                If w = 22 Then bz2 = "v"
                If w = 23 Then bz2 = "w"
                If w = 24 Then bz2 = "x"
                If w = 25 Then bz2 = "y"
                If w = 26 Then bz2 = "z"
                ' w = 27 to 29 add the German umlauts. Binary comparison keeps the lowercase and
                ' uppercase forms apart, just as for a to z.
                If w = 27 Then bz2 = "ä"
                If w = 28 Then bz2 = "ö"
                If w = 29 Then bz2 = "ü"
                ' w = 30 to 44 add lowercase vowels with acute, circumflex or grave accents.
                If w = 30 Then bz2 = "á"
                If w = 31 Then bz2 = "â"
                If w = 32 Then bz2 = "à"
                If w = 33 Then bz2 = "é"
                If w = 34 Then bz2 = "ê"
                If w = 35 Then bz2 = "è"
                If w = 36 Then bz2 = "í"
                If w = 37 Then bz2 = "î"
                If w = 38 Then bz2 = "ì"
                If w = 39 Then bz2 = "ó"
                If w = 40 Then bz2 = "ô"
                If w = 41 Then bz2 = "ò"
                If w = 42 Then bz2 = "ú"
                If w = 43 Then bz2 = "û"
                ' w = 44 is the last letter; the For w loop ends after its hits are worked off.
                If w = 44 Then bz2 = "ù"

                ' i is the position of the punctuation mark. Left(text, i + 1) therefore ends with
                ' the punctuation and the space after it, and every exception below compares a
                ' tail of that prefix.
                If j = 1 Then i = InStr(ri, Form2.RichTextBox1.Text, ". " & bz2, Microsoft.VisualBasic.CompareMethod.Binary)
                ' Every exception tail below ends in ". ". For j = 2 and j = 3 the tail ends in "!
                ' " or "? " instead, so none of those tests can excuse a hit; only the checks on
                ' the extracted word can.
                If j = 2 Then i = InStr(ri, Form2.RichTextBox1.Text, "! " & bz2, Microsoft.VisualBasic.CompareMethod.Binary)
                If j = 3 Then i = InStr(ri, Form2.RichTextBox1.Text, "? " & bz2, Microsoft.VisualBasic.CompareMethod.Binary)

                ' foundPos keeps the raw hit, because the exception tests clear i. It is needed
                ' below to step past an excused hit.
                foundPos = i

                ' Only a real hit enters the exception tests. foundPos already holds its position,
                ' so clearing i inside them cannot lose the resume point.
                If i > 0 Then
                    ' hinweisbox is the character allowed in front of an abbreviation: space, '(',
                    ' '[', LF, CR or a double quote. Tests built with hinweisbox are tried once
                    ' for each of these six.
                    hinweisbox = " "
                    ' There are six passes of i2, one per delimiter. hinweisbox starts as a space
                    ' for i2 = 0, and each later pass replaces it before the gate test.
                    For i2 = 0 To 5
                        If i2 = 1 Then hinweisbox = "("
                        If i2 = 2 Then hinweisbox = "["
                        ' Both LF and CR are accepted, so an abbreviation at the very start of a
                        ' line is excused as well.
                        If i2 = 3 Then hinweisbox = Chr(10)
                        If i2 = 4 Then hinweisbox = Chr(13)
                        If i2 = 5 Then hinweisbox = Chr(34)
                        ' Tests for a delimiter run only if that delimiter occurs in the last 12
                        ' characters, the length of the longest tail tested ("dipl.-ing. " plus
                        ' its delimiter). For i2 = 0 this gate is always open, because the window
                        ' always ends with the space after the punctuation.
                        If InStr(Microsoft.VisualBasic.Right("xx" & Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 12), hinweisbox, Microsoft.VisualBasic.CompareMethod.Text) > 0 Then
                            ' Once a test sets i to 0, every later tail is taken from Left(text,
                            ' 1), which is too short to equal any pattern. So i stays 0 for the
                            ' remaining tests and delimiters. Each Right length must equal the
                            ' pattern length exactly. Example: "(dr. smith" gives i = 4, and
                            ' Right(Left(text, 5), 5) = "(dr. ", which matches "(" & "dr. ".
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 12)) = "" & hinweisbox & "dipl.-ing. " Then i = 0
                            ' The pattern is 11 characters plus hinweisbox, which is the 12 taken
                            ' by Right. LCase makes " Dipl.-Ing. müller" match too.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 9)) = "" & hinweisbox & "approx. " Then i = 0
                            ' This is the spaced form, nine characters plus the delimiter. The
                            ' joined form "n.y.c. " is tested further down with length 8.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 10)) = "" & hinweisbox & "n. y. c. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 10)) = "" & hinweisbox & "f.l.t.r. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 10)) = "" & hinweisbox & "f.r.t.l. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 10)) = "" & hinweisbox & "i.h.m.o. " Then i = 0
                            ' Tests written with a literal leading space do not depend on
                            ' hinweisbox, so they give the same result on each pass of i2.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 10)) = " s.a.r.l. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 10)) = " s.à.r.l. " Then i = 0
                            ' Example: "(a.k.a. john" gives the tail "(a.k.a. " of eight
                            ' characters, which matches when hinweisbox is "(".
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 8)) = "" & hinweisbox & "a.k.a. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 8)) = "" & hinweisbox & "i.m.o. " Then i = 0
                            ' "ph. d. " is seven characters, so Right takes eight to include the
                            ' delimiter. The joined "ph.d. " has its own test with length 7.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 8)) = "" & hinweisbox & "ph. d. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 8)) = "" & hinweisbox & "trans. " Then i = 0
                            ' This is the joined counterpart of the "n. y. c. " test above. Each
                            ' spacing variant needs its own test and length.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 8)) = "" & hinweisbox & "n.y.c. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 8)) = " s.r.l. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 8)) = " s.p.a. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = "" & hinweisbox & "arab. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = "" & hinweisbox & "feat. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = "" & hinweisbox & "univ. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = "" & hinweisbox & "b.sc. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = "" & hinweisbox & "m.sc. " Then i = 0
                            ' A literal space is built into this pattern, so "5 mill. people" is
                            ' excused but "(mill. people" is not.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = " mill. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = " bros. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = " corp. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = "" & hinweisbox & "incl. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = "" & hinweisbox & "excl. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = "" & hinweisbox & "ph.d. " Then i = 0
                            ' In "see e. g. the" the '. ' before 'g' is passed over because the
                            ' extracted word "g" has one letter. The '. ' before 't' gives the
                            ' tail " e. g. ", which matches here for the space delimiter.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = "" & hinweisbox & "e. g. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = "" & hinweisbox & "i. e. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = "" & hinweisbox & "p. a. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = "" & hinweisbox & "p. e. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = " publ. " Then i = 0 'pubblication
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = " dent. " Then i = 0 'dental science, dentist
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = " ihmo. " Then i = 0 'incorrect
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = " b. c. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = " d. c. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = "" & hinweisbox & "l. a. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = "" & hinweisbox & "s. f. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = "" & hinweisbox & "u. s. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = "" & hinweisbox & "u. n. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = "" & hinweisbox & "e. u. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = "" & hinweisbox & "u. k. " Then i = 0
                            ' Only the final dot of "b.c." is followed by a space. In "300 b.c.
                            ' then" the single hit has the tail " b.c. ", so no earlier dot needs
                            ' a test.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " b.c. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " d.c. " Then i = 0
                            ' In "at 5 a. m. then" the first dot gives the tail " a. ", which the
                            ' " a. " test below excuses. The second dot gives " a. m. ", which is
                            ' excused here.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = " a. m. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = " p. m. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = " b. a. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = " m. a. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = " b. v. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = " s. a. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = " a. i. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " a.i. " Then i = 0
                            ' Example: "(u.s. army" gives the six-character tail "(u.s. ", which
                            ' matches when hinweisbox is "(".
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "" & hinweisbox & "u.s. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "" & hinweisbox & "u.n. " Then i = 0 'United Nations
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "" & hinweisbox & "e.u. " Then i = 0 'European Union / Unity
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "" & hinweisbox & "u.k. " Then i = 0 'United Kingdom
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " nat. " Then i = 0 'natural
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " rer. " Then i = 0 'rerum
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "" & hinweisbox & "e.g. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "" & hinweisbox & "i.e. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " a.m. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " p.m. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " s.a. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " b.v. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " p.e. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " r.l. " Then i = 0
                            ' LCase is applied to the tail, so "P.P." and "p.p." are treated
                            ' alike. The same holds for every test in this block.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "" & hinweisbox & "p.p. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " cie. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " inc. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " ltd. " Then i = 0
                            ' With a literal space, "apples etc. and" is excused but "(etc. and"
                            ' is not, because no hinweisbox form of this test exists.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " etc. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " mrs. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " imo. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " seq. " Then i = 0
                            ' The patterns are four characters plus the delimiter, so "(fr. " or "
                            ' it. " is excused.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "" & hinweisbox & "it. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "" & hinweisbox & "fr. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "" & hinweisbox & "en. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "" & hinweisbox & "ger. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "" & hinweisbox & "reg. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "" & hinweisbox & "l.a. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "" & hinweisbox & "s.f. " Then i = 0
                            ' Example: "(max. speed" matches for hinweisbox "(", and " min. two"
                            ' matches for the space.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "" & hinweisbox & "min. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "" & hinweisbox & "max. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "" & hinweisbox & "dr. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "" & hinweisbox & "cf. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "" & hinweisbox & "ed. " Then i = 0
                            ' The tests from here to "co." use a literal space and need no
                            ' delimiter pass.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " mio. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " mil. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " mrd. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " tsd. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " chr. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " jun. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " sen. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " ref. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " rev. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " b.a. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " m.a. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " b.s. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " m.s. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = " sc. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = " sq. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = " ca. " Then i = 0
                            ' LCase on the tail lets "Mr. smith" match " mr. ", so the lowercase
                            ' 's' after a title is not reported.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = " mr. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = " jr. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = " sr. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = " co. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "" & hinweisbox & "p.a. " Then i = 0
                            ' Example: " vs. them" is excused, and after a bracket "(vs. them" is
                            ' too.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "" & hinweisbox & "vs. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "" & hinweisbox & "pg. " Then i = 0
                            ' Example: "smith et al. found" gives the tail " al. ", so "found" is
                            ' not offered.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = " al. " Then i = 0
                            ' For ellipses, InStr returns the first '. ' that is followed by a
                            ' letter. In "... then" or ". . . then" that is the last dot, so the
                            ' tail ends with the whole ellipsis.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 4)) = "... " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = ". . . " Then i = 0
                            ' This test and the "no." one below pair each abbreviation with every
                            ' delimiter; the hyphen forms are added separately.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "" & hinweisbox & "nr. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "" & hinweisbox & "no. " Then i = 0
                            ' A hyphen directly in front also excuses "nr." and "no.", with no
                            ' other delimiter needed.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "" & "-nr. " Then i = 0
                            ' Example: "item-no. five" gives the tail "-no. " and is excused,
                            ' although no hinweisbox value is a hyphen.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "" & "-no. " Then i = 0
                            ' The tests from here on have no leading delimiter, so they also match
                            ' the end of a longer word. For example, "ga. " is equal to the tail
                            ' of "saga. " as well.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 4)) = " a. " Then i = 0
                            ' Tail tests without a delimiter compare only as many trailing
                            ' characters as the pattern has, so nothing before "ala. " is checked.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "ala. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "alas. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "ariz. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "ark. " Then i = 0
                            ' "calif. " is seven characters. Right takes exactly seven, so any
                            ' word ending in "calif" before ". " matches.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = "calif. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "colo. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "conn. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "del. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "fla. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 4)) = "ga. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "ill. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "ind. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "kans. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 4)) = "ky. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 4)) = "la. " Then i = 0
                            ' This compares only the last four characters. "time. then" gives the
                            ' tail "me. " and is excused, just as a lone "me. " would be.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 4)) = "me. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 4)) = "md. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "mass. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "mich. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "minn. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "miss. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 4)) = "mo. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "mont. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "nebr. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "nev. " Then i = 0
                            ' Each state code is tested in a joined and a spaced form. In the
                            ' spaced "n. c. " the first dot is already excused by the " n. " test
                            ' at the end of this block.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "n.c. " Then i = 0
                            ' The spaced form is one character longer, so Right takes six
                            ' characters here.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "n. c. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "n.h. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "n. h. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "n.j. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "n. j. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "n.m. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "n. m. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "n.y. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "n. y. " Then i = 0
                            ' The joined "n.dak. " is seven characters and the spaced "n. dak. "
                            ' eight. Each length must match its own pattern exactly.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = "n.dak. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 8)) = "n. dak. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "okla. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "ore. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 4)) = "pa. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "r.i. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "r. i. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "s.c. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "s. c. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = "s.dak. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 8)) = "s. dak. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "tenn. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "tex. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 4)) = "vt. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 4)) = "va. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "wash. " Then i = 0
                            ' "w.va. " has no delimiter in front, so it matches wherever the text
                            ' ends in these letters before ". ".
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = "w.va. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = "w. va. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "wis. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "wyo. " Then i = 0

                            ' Example: "5 sec. then" gives the tail "sec. " and is excused.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "sec. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "mil. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "hrs. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "deg. " Then i = 0
                            ' Example: "1 hr. later" is excused here, and "2 hrs. later" by the
                            ' "hrs. " test above.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 4)) = "hr. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 4)) = "mi. " Then i = 0
                            ' A digit right before '. ' excuses the hit, so enumerations and
                            ' ordinals such as "3. then" are not reported.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 3)) = "0. " Then i = 0
                            ' Only the character before the dot is tested, so "11. then" and
                            ' "2021. then" are excused as well.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 3)) = "1. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 3)) = "2. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 3)) = "3. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 3)) = "4. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 3)) = "5. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 3)) = "6. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 3)) = "7. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 3)) = "8. " Then i = 0
                            ' With all ten digits tested, any number directly before '. ' excuses
                            ' the lowercase word after it.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 3)) = "9. " Then i = 0
                            ' Roman numerals followed by a full stop, each needing a leading
                            ' space.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = " viii. " Then i = 0
                            ' The longer numerals are tested first, but every test sets i
                            ' independently, so their order does not change the result.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = " xiii. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = " xiiv. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = " xvii. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 7)) = " xiix. " Then i = 0
                            ' " xix. " is six characters, so Right takes six.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " xix. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " xiv. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " iix. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " vii. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " xvi. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " xii. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 6)) = " iii. " Then i = 0
                            ' Example: "chapter xv. then" gives the tail " xv. " and is excused.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = " xv. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = " ix. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = " vi. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = " iv. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = " ii. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = " xi. " Then i = 0
                            ' Unlike most Roman-numeral tests, this one is built with hinweisbox,
                            ' so "(pp. five" is excused.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 5)) = "" & hinweisbox & "pp. " Then i = 0
                            ' A single letter after a space and before '. ' is excused for i, v,
                            ' x, w and n, as in "part i. then".
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 4)) = " i. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 4)) = " v. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 4)) = " x. " Then i = 0
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 4)) = " w. " Then i = 0
                            ' Example: "see p. five" is excused for the space delimiter, and "(p.
                            ' five" for the bracket.
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 4)) = "" & hinweisbox & "p. " Then i = 0
                            ' This also covers the first dot of spaced codes such as "n. c.", "n.
                            ' y." and "n. dak.".
                            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, i + 1), 4)) = " n. " Then i = 0

                        End If
                    Next
                End If

                ' Extracts the word after the space. Position i is the punctuation, i + 1 the
                ' space and i + 2 the first letter. aa scans up to 200 characters for a space, CR,
                ' LF, '.', '!', '?', ':' or ';' and takes the characters in between. Example: in
                ' ". hello world" i = 1, the space ends the word at aa = 8, and Right(Left(text,
                ' 7), 5) = "hello". If no terminator is found in that range, suchstring stays ""
                ' and the length checks below pass the hit over.
                If i > 0 Then
                    ' Cleared for each hit, so a word from an earlier hit never carries over.
                    suchstring = ""
                    ' The first aa is the word's first letter, which is never a terminator. If the
                    ' word runs to the end of the text, Left returns the whole text, Right keeps
                    ' giving its last character, and suchstring stays "".
                    For aa = i + 2 To i + 200
                        ' Commas and other marks are not terminators. In ". hello, world" the word
                        ' ends at the space, suchstring is "hello," and six characters are
                        ' selected.
                        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, aa), 1) = " " Or Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, aa), 1) = Chr(13) Or Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, aa), 1) = Chr(10) Or Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, aa), 1) = "." Or Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, aa), 1) = "!" Or Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, aa), 1) = "?" Or Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, aa), 1) = ":" Or Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, aa), 1) = ";" Then
                            ' The length aa - i - 2 counts the characters from i + 2 to aa - 1. In
                            ' ". ok!" i = 1 and '!' is at 5, which gives 2 and the word "ok".
                            suchstring = Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.RichTextBox1.Text, aa - 1), aa - i - 2)
                            Exit For
                        End If
                    Next
                    ' Short words that are Roman numerals, page markers or URL prefixes are not
                    ' reported; the search just moves one past the punctuation.
                    If Microsoft.VisualBasic.Len(suchstring) <= 5 Then
                        ' Setting Position to i + 1 and jumping to label 25 searches the same
                        ' letter again from the space after this punctuation, so the word is not
                        ' offered.
                        If Microsoft.VisualBasic.LCase(suchstring) = "ii" Then Position = i + 1 : GoTo 25
                        If Microsoft.VisualBasic.LCase(suchstring) = "iii" Then Position = i + 1 : GoTo 25
                        If Microsoft.VisualBasic.LCase(suchstring) = "iiv" Then Position = i + 1 : GoTo 25
                        If Microsoft.VisualBasic.LCase(suchstring) = "iv" Then Position = i + 1 : GoTo 25
                        If Microsoft.VisualBasic.LCase(suchstring) = "vi" Then Position = i + 1 : GoTo 25
                        If Microsoft.VisualBasic.LCase(suchstring) = "vii" Then Position = i + 1 : GoTo 25
                        If Microsoft.VisualBasic.LCase(suchstring) = "viii" Then Position = i + 1 : GoTo 25
                        If Microsoft.VisualBasic.LCase(suchstring) = "iix" Then Position = i + 1 : GoTo 25
                        If Microsoft.VisualBasic.LCase(suchstring) = "ix" Then Position = i + 1 : GoTo 25
                        If Microsoft.VisualBasic.LCase(suchstring) = "xi" Then Position = i + 1 : GoTo 25
                        If Microsoft.VisualBasic.LCase(suchstring) = "xii" Then Position = i + 1 : GoTo 25
                        If Microsoft.VisualBasic.LCase(suchstring) = "xiii" Then Position = i + 1 : GoTo 25
                        If Microsoft.VisualBasic.LCase(suchstring) = "xiiv" Then Position = i + 1 : GoTo 25
                        If Microsoft.VisualBasic.LCase(suchstring) = "xiv" Then Position = i + 1 : GoTo 25
                        If Microsoft.VisualBasic.LCase(suchstring) = "xv" Then Position = i + 1 : GoTo 25
                        If Microsoft.VisualBasic.LCase(suchstring) = "xvi" Then Position = i + 1 : GoTo 25
                        If Microsoft.VisualBasic.LCase(suchstring) = "xvii" Then Position = i + 1 : GoTo 25
                        ' "xviii" has five letters, the longest word that still passes the length
                        ' gate above.
                        If Microsoft.VisualBasic.LCase(suchstring) = "xviii" Then Position = i + 1 : GoTo 25
                        ' pp and pg are compared as written, without LCase.
                        If suchstring = "pp" Then Position = i + 1 : GoTo 25
                        ' Without LCase only exact lowercase "pp" and "pg" are passed over. The
                        ' first letter is lowercase anyway, because the search is binary.
                        If suchstring = "pg" Then Position = i + 1 : GoTo 25

                        ' suchstring stops at the first '.' or ':', so a web address after a
                        ' sentence end leaves "www", "ftp", "http" or "https" here and is not
                        ' reported.
                        If Microsoft.VisualBasic.LCase(suchstring) = "www" Then Position = i + 1 : GoTo 25
                        If Microsoft.VisualBasic.LCase(suchstring) = "ftp" Then Position = i + 1 : GoTo 25
                        If Microsoft.VisualBasic.LCase(suchstring) = "http" Then Position = i + 1 : GoTo 25
                        If Microsoft.VisualBasic.LCase(suchstring) = "https" Then Position = i + 1 : GoTo 25

                        If Microsoft.VisualBasic.Len(suchstring) = 2 And Microsoft.VisualBasic.Right(suchstring, 1) = "." Then Position = i + 1 : GoTo 25 'E. C.
                        ' Words under two characters, including an empty suchstring, are never
                        ' reported.
                        If Microsoft.VisualBasic.Len(suchstring) < 2 Then Position = i + 1 : GoTo 25
                    End If

                    ' A 0-based start of i + 1 is the 1-based position i + 2, the first letter of
                    ' the word.
                    Form2.RichTextBox1.SelectionStart = i + 1
                    ' The selection covers only the extracted word; the punctuation and space
                    ' before it stay outside.
                    Form2.RichTextBox1.SelectionLength = Microsoft.VisualBasic.Len(suchstring)

                    ' This pass fills Form8's explanation labels itself, in the selected language.
                    If Form3.lang.Text = "1" Then
                        ' These labels are written for each hit of this pass. The first pass calls
                        ' Form8.initForm before its dialogs instead, and the second pass sets
                        ' neither label.
                        Form8.Label1.Text = "There appears to be a misspelling in this word."
                        Form8.Label2.Text = "Suggested correction of the dictionary:"
                    Else
                        ' This branch is taken for any value of lang.Text other than "1", as for
                        ' every message in this method.
                        Form8.Label1.Text = "Dieses Wort enthält offenbar einen Rechtschreibfehler."
                        Form8.Label2.Text = "Korrekturvorschlag des Wörterbuchs:"
                    End If

                    ' Offers the word with its first letter upper-cased; for example, "hello"
                    ' becomes "Hello". suchstring has at least two characters here, so Len - 1 is
                    ' positive.
                    Form8.Label3.Text = Microsoft.VisualBasic.Left(Microsoft.VisualBasic.UCase(suchstring), 1) & (Microsoft.VisualBasic.Right(suchstring, Microsoft.VisualBasic.Len(suchstring) - 1))
                    ' Button4 is disabled only for this pass's dialogs, and nothing later in this
                    ' method enables it again. The earlier passes do not set Form8's buttons in
                    ' this method.
                    Form8.Button1.Enabled = True
                    Form8.Button3.Enabled = True
                    Form8.Button4.Enabled = False
                    Form8.Button3.Focus()

                    Form8.ShowDialog()
                    Me.Refresh()

                    ' Resumes one past the punctuation, so the next search starts at the space and
                    ' cannot find this hit again. ignoreWord is not read in this pass.
                    Position = i + 1
                    ' Only abbruch is read after this dialog. A cancel skips the remaining letters
                    ' and punctuation marks and the finished text.
                    If abbruch = 1 Then GoTo 30
                    ' Position was set to i + 1 just above, so label 25 resumes at the space after
                    ' this punctuation with the same letter and mark.
                    GoTo 25
                End If

                ' An excused hit still advances Position past the punctuation. Without this, the
                ' next search would start from the same ri and return the same position again, so
                ' the loop would not end.
                If foundPos > 0 Then Position = foundPos + 1 : GoTo 25

                ' No more hits for this letter, so the next letter searches from the start of the
                ' text.
                Position = 0
            Next w
        Next j
        ' Reached only when all passes complete; a cancel jumps past it.
        If Form3.lang.Text = "1" Then Label1.Text = "Review 100 % complete." Else Label1.Text = "Prüfung zu 100 % abgeschlossen."
30:
        ' foundSomething is set outside this method. Only when it is 0 is the selection saved at
        ' the start restored; otherwise the last selection stays.
        If foundSomething = 0 Then Form2.RichTextBox1.SelectionStart = sel_start : Form2.RichTextBox1.SelectionLength = sel_len


        ' The finished message appears only when the review was not cancelled.
        If abbruch = 0 Then
            ' abbruch is 0 here only if no check in any pass saw a cancel. This box is the last
            ' thing shown before the form closes.
            If Form3.lang.Text = "1" Then
                MsgBox("Checking for frequent spelling mistakes is finished.", MsgBoxStyle.Information, "Find Frequent Spelling Mistakes")
            Else
                MsgBox("Das Suchen nach häufigen Rechtschreibfehlern ist abgeschlossen.", MsgBoxStyle.Information, "Häufige Rechtschreibfehler suchen")
            End If
        End If

        ' quitNow is set on every exit path, cancelled or not, just before the form closes.
        quitNow = 1

        ' Me.Close raises Form4_FormClosing, which sees quitNow = 1 and returns without
        ' cancelling, so the form really closes.
        Me.Close()
    End Sub

End Class
