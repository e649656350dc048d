' Provides string-cutting helpers, a helper that returns today's date as text, a whole-line lookup
' in a text file, and a table that turns coded numbers back into characters. LeftStr, RightStr and
' MidStr accept either a delimiter string to search for or a number used as a character count or
' start position. The bDelimiter flag decides whether the delimiter itself stays in the result.
' MidStr builds on LeftStr to cut off the end part of its result. The string helpers and isFavorit
' use On Error handlers, so a runtime error gives an empty string or the current Boolean result
' instead of an exception. The module keeps no state between calls, so the functions can be called
' in any order.
Imports System.IO

''' <summary>
''' Members of a VB Module are implicitly Shared, so code elsewhere in the project calls these
''' functions without an instance or a qualifier.
''' </summary>
Module ptfc1101

#Region " Hilfsmodul zum Dekodieren der Texte. "
   ''' <summary>
   ''' Maps one coded number to one character through a fixed table. Each Case lists three numbers
   ''' that decode to the same character, so the mapping is many-to-one, and the number used cannot
   ''' be recovered from the character.
   ''' </summary>
   Function DeCode(ByVal nNum As Integer) As Char
       ' A number matched by no Case, such as a negative value or 1000, leaves the function result
       ' unassigned. A VB function then returns the default Char, which is Chr(0), so such input
       ' cannot be told apart from the numbers in the first Case.
       Select Case nNum
           ' The Cases run upward from Chr(0), one Case per character code, so the numbers for a
           ' given code are found in the Case directly above its Chr value.
           Case 291, 326, 469
               DeCode = Chr(0)
           Case 324, 497, 764
               DeCode = Chr(1)
           Case 57, 287, 677
               DeCode = Chr(2)
           Case 74, 146, 196
               DeCode = Chr(3)
           Case 60, 72, 716
               DeCode = Chr(4)
           Case 359, 945, 962
               DeCode = Chr(5)
           Case 45, 906, 939
               DeCode = Chr(6)
           Case 22, 617, 653
               DeCode = Chr(7)
           Case 223, 678, 756
               DeCode = Chr(8)
           Case 252, 754, 901
               DeCode = Chr(9)
           Case 138, 811, 866
               DeCode = Chr(10)
           Case 486, 493, 645
               DeCode = Chr(11)
           Case 46, 657, 874
               DeCode = Chr(12)
           Case 136, 141, 451
               DeCode = Chr(13)
           Case 482, 909, 995
               DeCode = Chr(14)
           Case 229, 402, 860
               DeCode = Chr(15)
           Case 167, 618, 870
               DeCode = Chr(16)
           Case 84, 107, 984
               DeCode = Chr(17)
           Case 488, 864, 888
               DeCode = Chr(18)
           Case 216, 248, 445
               DeCode = Chr(19)
           Case 582, 751, 998
               DeCode = Chr(20)
           Case 343, 360, 807
               DeCode = Chr(21)
           Case 112, 820, 821
               DeCode = Chr(22)
           Case 410, 576, 728
               DeCode = Chr(23)
           Case 158, 702, 977
               DeCode = Chr(24)
           Case 55, 234, 999
               DeCode = Chr(25)
           Case 386, 579, 681
               DeCode = Chr(26)
           Case 85, 830, 933
               DeCode = Chr(27)
           Case 83, 442, 773
               DeCode = Chr(28)
           Case 277, 530, 960
               DeCode = Chr(29)
           Case 477, 644, 739
               DeCode = Chr(30)
           Case 321, 704, 745
               DeCode = Chr(31)
           Case 250, 714, 983
               DeCode = Chr(32)
           Case 56, 299, 882
               DeCode = Chr(33)
           Case 163, 305, 346
               DeCode = Chr(34)
           Case 166, 298, 350
               DeCode = Chr(35)
           Case 247, 794, 867
               DeCode = Chr(36)
           Case 309, 607, 658
               DeCode = Chr(37)
           Case 9, 294, 396
               DeCode = Chr(38)
           Case 219, 584, 968
               DeCode = Chr(39)
           Case 44, 239, 935
               DeCode = Chr(40)
           Case 0, 373, 805
               DeCode = Chr(41)
           Case 295, 332, 749
               DeCode = Chr(42)
           Case 378, 636, 801
               DeCode = Chr(43)
           Case 127, 194, 948
               DeCode = Chr(44)
           Case 259, 610, 627
               DeCode = Chr(45)
           Case 772, 879, 953
               DeCode = Chr(46)
           Case 101, 426, 655
               DeCode = Chr(47)
           Case 48, 203, 647
               DeCode = Chr(48)
           Case 389, 730, 806
               DeCode = Chr(49)
           Case 18, 246, 344
               DeCode = Chr(50)
           Case 587, 723, 955
               DeCode = Chr(51)
           Case 78, 625, 996
               DeCode = Chr(52)
           Case 90, 289, 833
               DeCode = Chr(53)
           Case 717, 778, 988
               DeCode = Chr(54)
           Case 460, 503, 857
               DeCode = Chr(55)
           Case 97, 570, 734
               DeCode = Chr(56)
           Case 30, 281, 538
               DeCode = Chr(57)
           Case 39, 217, 536
               DeCode = Chr(58)
           Case 120, 374, 422
               DeCode = Chr(59)
           Case 225, 472, 990
               DeCode = Chr(60)
           Case 172, 415, 722
               DeCode = Chr(61)
           Case 581, 776, 994
               DeCode = Chr(62)
           Case 319, 357, 544
               DeCode = Chr(63)
           Case 333, 455, 683
               DeCode = Chr(64)
           Case 520, 591, 595
               DeCode = Chr(65)
           Case 685, 713, 840
               DeCode = Chr(66)
           Case 275, 485, 559
               DeCode = Chr(67)
           Case 64, 669, 819
               DeCode = Chr(68)
           Case 86, 828, 886
               DeCode = Chr(69)
           Case 355, 710, 720
               DeCode = Chr(70)
           Case 421, 691, 838
               DeCode = Chr(71)
           Case 67, 358, 558
               DeCode = Chr(72)
           Case 398, 499, 862
               DeCode = Chr(73)
           Case 123, 877, 920
               DeCode = Chr(74)
           Case 13, 366, 596
               DeCode = Chr(75)
           Case 70, 601, 802
               DeCode = Chr(76)
           Case 117, 244, 666
               DeCode = Chr(77)
           Case 686, 817, 922
               DeCode = Chr(78)
           Case 184, 245, 427
               DeCode = Chr(79)
           Case 342, 793, 952
               DeCode = Chr(80)
           Case 5, 87, 506
               DeCode = Chr(81)
           Case 91, 335, 654
               DeCode = Chr(82)
           Case 363, 505, 668
               DeCode = Chr(83)
           Case 441, 504, 604
               DeCode = Chr(84)
           Case 33, 345, 542
               DeCode = Chr(85)
           Case 168, 249, 375
               DeCode = Chr(86)
           Case 209, 875, 902
               DeCode = Chr(87)
           Case 331, 479, 774
               DeCode = Chr(88)
           Case 16, 131, 949
               DeCode = Chr(89)
           Case 409, 516, 855
               DeCode = Chr(90)
           Case 2, 878, 924
               DeCode = Chr(91)
           Case 89, 785, 890
               DeCode = Chr(92)
           Case 243, 431, 443
               DeCode = Chr(93)
           Case 492, 527, 676
               DeCode = Chr(94)
           Case 242, 965, 970
               DeCode = Chr(95)
           Case 370, 635, 760
               DeCode = Chr(96)
           Case 231, 525, 652
               DeCode = Chr(97)
           Case 235, 258, 934
               DeCode = Chr(98)
           Case 372, 413, 433
               DeCode = Chr(99)
           Case 41, 340, 394
               DeCode = Chr(100)
           Case 545, 575, 639
               DeCode = Chr(101)
           Case 140, 566, 663
               DeCode = Chr(102)
           Case 102, 812, 845
               DeCode = Chr(103)
           Case 468, 865, 982
               DeCode = Chr(104)
           Case 32, 541, 549
               DeCode = Chr(105)
           Case 237, 464, 900
               DeCode = Chr(106)
           Case 164, 600, 885
               DeCode = Chr(107)
           Case 79, 201, 905
               DeCode = Chr(108)
           Case 537, 768, 992
               DeCode = Chr(109)
           Case 71, 269, 921
               DeCode = Chr(110)
           Case 180, 837, 908
               DeCode = Chr(111)
           Case 509, 738, 897
               DeCode = Chr(112)
           Case 187, 489, 539
               DeCode = Chr(113)
           Case 670, 775, 809
               DeCode = Chr(114)
           Case 29, 69, 222
               DeCode = Chr(115)
           Case 218, 461, 467
               DeCode = Chr(116)
           Case 528, 592, 907
               DeCode = Chr(117)
           Case 556, 928, 958
               DeCode = Chr(118)
           Case 211, 690, 913
               DeCode = Chr(119)
           Case 285, 334, 708
               DeCode = Chr(120)
           Case 329, 568, 989
               DeCode = Chr(121)
           Case 251, 759, 777
               DeCode = Chr(122)
           Case 641, 743, 930
               DeCode = Chr(123)
           Case 20, 147, 336
               DeCode = Chr(124)
           Case 365, 535, 737
               DeCode = Chr(125)
           Case 42, 387, 715
               DeCode = Chr(126)
           Case 353, 675, 701
               DeCode = Chr(127)
           ' From here on the codes are 128 and above. For these values VB's Chr converts through
           ' the current system ANSI code page, so the same number can give a different Unicode
           ' character on a machine with other regional settings.
           Case 424, 513, 959
               DeCode = Chr(128)
           Case 266, 434, 707
               DeCode = Chr(129)
           Case 341, 484, 827
               DeCode = Chr(130)
           Case 198, 893, 936
               DeCode = Chr(131)
           Case 106, 317, 712
               DeCode = Chr(132)
           Case 75, 832, 925
               DeCode = Chr(133)
           Case 770, 918, 954
               DeCode = Chr(134)
           Case 81, 230, 457
               DeCode = Chr(135)
           Case 61, 255, 494
               DeCode = Chr(136)
           Case 212, 725, 731
               DeCode = Chr(137)
           Case 159, 814, 842
               DeCode = Chr(138)
           Case 54, 256, 859
               DeCode = Chr(139)
           Case 190, 352, 997
               DeCode = Chr(140)
           Case 588, 755, 972
               DeCode = Chr(141)
           Case 129, 792, 946
               DeCode = Chr(142)
           Case 37, 498, 583
               DeCode = Chr(143)
           Case 210, 279, 709
               DeCode = Chr(144)
           Case 51, 699, 943
               DeCode = Chr(145)
           Case 304, 490, 957
               DeCode = Chr(146)
           Case 292, 724, 991
               DeCode = Chr(147)
           Case 273, 598, 741
               DeCode = Chr(148)
           Case 228, 325, 615
               DeCode = Chr(149)
           Case 192, 411, 973
               DeCode = Chr(150)
           Case 262, 368, 765
               DeCode = Chr(151)
           Case 109, 733, 744
               DeCode = Chr(152)
           Case 382, 388, 969
               DeCode = Chr(153)
           Case 8, 481, 869
               DeCode = Chr(154)
           Case 429, 711, 758
               DeCode = Chr(155)
           Case 3, 337, 391
               DeCode = Chr(156)
           Case 208, 659, 674
               DeCode = Chr(157)
           Case 314, 327, 941
               DeCode = Chr(158)
           Case 108, 671, 800
               DeCode = Chr(159)
           Case 35, 88, 403
               DeCode = Chr(160)
           Case 726, 779, 824
               DeCode = Chr(161)
           Case 38, 347, 682
               DeCode = Chr(162)
           Case 130, 271, 622
               DeCode = Chr(163)
           Case 134, 306, 649
               DeCode = Chr(164)
           Case 585, 843, 931
               DeCode = Chr(165)
           Case 300, 548, 561
               DeCode = Chr(166)
           Case 220, 580, 980
               DeCode = Chr(167)
           Case 161, 214, 376
               DeCode = Chr(168)
           Case 153, 478, 831
               DeCode = Chr(169)
           Case 76, 290, 577
               DeCode = Chr(170)
           Case 628, 818, 950
               DeCode = Chr(171)
           Case 17, 143, 511
               DeCode = Chr(172)
           Case 113, 531, 634
               DeCode = Chr(173)
           Case 438, 529, 826
               DeCode = Chr(174)
           Case 253, 797, 914
               DeCode = Chr(175)
           Case 651, 684, 961
               DeCode = Chr(176)
           Case 68, 171, 947
               DeCode = Chr(177)
           Case 466, 673, 892
               DeCode = Chr(178)
           Case 397, 850, 974
               DeCode = Chr(179)
           Case 93, 313, 648
               DeCode = Chr(180)
           Case 204, 400, 605
               DeCode = Chr(181)
           Case 80, 95, 465
               DeCode = Chr(182)
           Case 82, 496, 517
               DeCode = Chr(183)
           Case 213, 284, 339
               DeCode = Chr(184)
           Case 144, 626, 769
               DeCode = Chr(185)
           Case 10, 257, 664
               DeCode = Chr(186)
           Case 1, 514, 637
               DeCode = Chr(187)
           Case 278, 727, 747
               DeCode = Chr(188)
           Case 491, 562, 846
               DeCode = Chr(189)
           Case 524, 638, 956
               DeCode = Chr(190)
           Case 550, 680, 816
               DeCode = Chr(191)
           Case 23, 94, 578
               DeCode = Chr(192)
           Case 4, 110, 872
               DeCode = Chr(193)
           Case 395, 572, 752
               DeCode = Chr(194)
           Case 423, 507, 586
               DeCode = Chr(195)
           Case 63, 293, 630
               DeCode = Chr(196)
           Case 11, 227, 810
               DeCode = Chr(197)
           Case 454, 574, 642
               DeCode = Chr(198)
           Case 405, 698, 899
               DeCode = Chr(199)
           Case 367, 393, 993
               DeCode = Chr(200)
           Case 15, 554, 854
               DeCode = Chr(201)
           Case 105, 964, 987
               DeCode = Chr(202)
           Case 119, 471, 597
               DeCode = Chr(203)
           Case 77, 564, 619
               DeCode = Chr(204)
           Case 92, 254, 318
               DeCode = Chr(205)
           Case 241, 268, 428
               DeCode = Chr(206)
           Case 155, 177, 390
               DeCode = Chr(207)
           Case 474, 923, 929
               DeCode = Chr(208)
           Case 401, 453, 463
               DeCode = Chr(209)
           Case 197, 384, 781
               DeCode = Chr(210)
           Case 25, 133, 757
               DeCode = Chr(211)
           Case 563, 891, 937
               DeCode = Chr(212)
           Case 470, 523, 667
               DeCode = Chr(213)
           Case 21, 226, 475
               DeCode = Chr(214)
           Case 12, 52, 871
               DeCode = Chr(215)
           Case 193, 361, 515
               DeCode = Chr(216)
           Case 383, 555, 567
               DeCode = Chr(217)
           Case 169, 379, 873
               DeCode = Chr(218)
           Case 121, 122, 590
               DeCode = Chr(219)
           Case 694, 784, 815
               DeCode = Chr(220)
           Case 399, 417, 661
               DeCode = Chr(221)
           Case 59, 261, 986
               DeCode = Chr(222)
           Case 896, 926, 940
               DeCode = Chr(223)
           Case 315, 371, 848
               DeCode = Chr(224)
           Case 47, 450, 616
               DeCode = Chr(225)
           Case 14, 620, 650
               DeCode = Chr(226)
           Case 439, 852, 880
               DeCode = Chr(227)
           Case 264, 495, 631
               DeCode = Chr(228)
           Case 125, 377, 927
               DeCode = Chr(229)
           Case 185, 560, 823
               DeCode = Chr(230)
           Case 238, 414, 844
               DeCode = Chr(231)
           Case 534, 543, 736
               DeCode = Chr(232)
           Case 150, 762, 822
               DeCode = Chr(233)
           Case 310, 632, 795
               DeCode = Chr(234)
           Case 412, 746, 883
               DeCode = Chr(235)
           Case 522, 646, 763
               DeCode = Chr(236)
           Case 176, 349, 624
               DeCode = Chr(237)
           Case 623, 851, 884
               DeCode = Chr(238)
           Case 142, 565, 916
               DeCode = Chr(239)
           Case 98, 380, 911
               DeCode = Chr(240)
           Case 157, 199, 606
               DeCode = Chr(241)
           Case 186, 338, 519
               DeCode = Chr(242)
           Case 236, 480, 540
               DeCode = Chr(243)
           Case 73, 115, 546
               DeCode = Chr(244)
           Case 232, 316, 640
               DeCode = Chr(245)
           Case 362, 557, 903
               DeCode = Chr(246)
           Case 53, 553, 951
               DeCode = Chr(247)
           Case 406, 425, 569
               DeCode = Chr(248)
           Case 444, 594, 602
               DeCode = Chr(249)
           Case 267, 603, 633
               DeCode = Chr(250)
           Case 183, 207, 356
               DeCode = Chr(251)
           Case 200, 351, 938
               DeCode = Chr(252)
           Case 307, 323, 979
               DeCode = Chr(253)
           Case 887, 904, 976
               DeCode = Chr(254)
           ' This is the last entry, for code 255. Before adding or moving a number, check that it
           ' appears in no other Case: Select Case takes the first match, so a duplicate would
           ' decode to the earlier character without any error.
           Case 103, 532, 796
               DeCode = Chr(255)
       End Select
   End Function
#End Region

#Region "Linken Teil des String zurückgeben"
   ' Rückgabe der linken Zeichen bis zu dem vDelimiter
   ' oder bis zu der Position vDelimiter.
   Public Function strLeft(ByVal sString As String, ByVal vDelimiter As Object) As String
       ' Any runtime error, such as a negative count reaching Left, jumps to L0 and yields an
       ' empty string.
       On Error GoTo L0
       Dim lPos As Long
       Dim sReturn As String = ""
       ' With a non-empty string, vDelimiter is always searched as text, even if it holds a
       ' number. InStr gives the 1-based start of the first match, and cutting at that position
       ' keeps the delimiter: strLeft("abc;def", ";") finds 4 and returns "abc;".
       If sString <> "" Then
           lPos = InStr(sString, vDelimiter)
           ' No match means the whole string is returned.
           If lPos = 0 Then lPos = Len(sString)
       Else
           ' The numeric reading of vDelimiter applies only to an empty sString. There, Left
           ' returns an empty result for any count of zero or more.
           lPos = Val(vDelimiter)
       End If
       sReturn = Left(sString, lPos)
       ' Returning here keeps normal flow from running into the L0 error handler below.
       Return sReturn
L0:
       Return ""
   End Function
#End Region

#Region "Linke Zeichen incl. Trennzeichen zurückgeben"
   ''' <summary>
   ''' Returns the text before the first match of vDelimiter, or up to and including it when
   ''' bDelimiter is True; a non-string vDelimiter is taken as a count of leading characters. For
   ''' example, LeftStr("Name=Wert", "=") finds the match at 5, steps back to 4 and returns "Name";
   ''' with bDelimiter True it returns "Name=".
   ''' </summary>
   Public Function LeftStr(ByVal sString As Object _
           , ByVal vDelimiter As Object _
           , Optional ByVal bDelimiter As Boolean = False) As String
       On Error GoTo L0
       Dim lPos As Long
       ' The result starts as the whole input, which is what a missing delimiter or a count of
       ' zero returns.
       Dim sReturn As String = sString
       If VarType(vDelimiter) = VariantType.String Then
           ' The search runs on lowercased copies, but the position found is used to cut the
           ' original sString. The original casing is therefore kept in the result.
           lPos = InStr(LCase(sString), LCase(vDelimiter))
           ' A delimiter at the very start leaves nothing before it.
           If lPos = 1 And Not bDelimiter Then Return ""
           ' Stepping back from the match start to the character before it keeps the delimiter out
           ' of the cut.
           If Not bDelimiter Then lPos = lPos - 1
           ' Delimiter not found (0 - 1 = -1) ends up at 0, which returns the whole string.
           If lPos < 1 Then lPos = 0
       Else
           ' A numeric vDelimiter is read through Val as a count of leading characters, so 3
           ' returns the first three characters of sString.
           lPos = Val(vDelimiter)
       End If
       ' This clamp covers both branches: a count of zero or below returns the whole string rather
       ' than an empty one.
       If lPos < 1 Then lPos = 0
       If lPos = 0 Then
           LeftStr = sReturn
       Else
           LeftStr = Left(sString, lPos)
       End If
       ' Exit Function keeps normal flow out of the L0 handler. Its empty result is only for
       ' runtime errors, such as an sString that cannot be converted to String.
       Exit Function
L0:
       Return ""
   End Function
#End Region

#Region "Rechts Zeichen incl. Trennzeichen zurückgeben"
   ''' <summary>
   ''' Returns the text after the last match of vDelimiter, or from the last match onward when
   ''' bDelimiter is True; a non-string vDelimiter is taken as a count of trailing characters.
   ''' </summary>
   Public Function RightStr(ByVal sString As Object _
           , ByVal vDelimiter As Object _
           , Optional ByVal bDelimiter As Boolean = False) As String
       On Error GoTo L0
       Dim lPos As Long
       Dim sReturn As String
       If VarType(vDelimiter) = VariantType.String Then
           ' InStrRev finds the last occurrence, and unlike LeftStr this search does not lowercase
           ' its inputs. Example: for "C:\dir\file.txt" and "\" it finds 7, moves to 8 and returns
           ' "file.txt".
           lPos = InStrRev(sString, vDelimiter)
           ' When the delimiter is absent, sReturn is never assigned and the function returns
           ' Nothing, which VB string comparisons treat as equal to an empty string.
           If lPos > 0 Then
               If Not bDelimiter Then lPos = lPos + 1
               sReturn = Mid(sString, lPos)
           End If
       Else
           lPos = Val(vDelimiter)
           ' Right with a count larger than the string returns the whole string; a negative count
           ' raises an error and ends in the empty result at L0.
           sReturn = Right(sString, lPos)
       End If
       Return sReturn
L0:
       Return ""
   End Function
#End Region

#Region "Mittig Zeichen incl. Trennzeichen zurückgeben"
   ''' <summary>
   ''' Cuts out the text between two delimiters. vDelimiter1 fixes the start, and vDelimiter2, if
   ''' given, fixes the end through LeftStr; bDelimiter is passed on, so both ends follow the same
   ''' rule for including the delimiter.
   ''' </summary>
   Public Function MidStr(ByVal sString As String _
                   , ByVal vDelimiter1 As Object _
                   , Optional ByVal vDelimiter2 As Object = Nothing _
                   , Optional ByVal bDelimiter As Boolean = False) As String
       On Error GoTo L0
       Dim lPos1 As Long
       Dim sReturn As String

       If VarType(vDelimiter1) = VariantType.String Then
           ' The start search ignores case like LeftStr does, and for a single-character delimiter
           ' adding one moves just past it. Example: MidStr("a[b]c", "[", "]") finds 2, starts at
           ' 3, takes "b]c", and LeftStr cuts that to "b"; with bDelimiter True the result is
           ' "[b]".
           lPos1 = InStr(LCase(sString), LCase(vDelimiter1))
           If lPos1 > 0 And Not bDelimiter Then lPos1 += 1
       Else
           ' A numeric vDelimiter1 is used directly as the 1-based start position that Mid
           ' expects.
           lPos1 = Val(vDelimiter1)
       End If

       ' A start of zero or below, which includes a start delimiter that was not found, skips the
       ' cut and leaves sReturn unassigned, so Nothing is returned.
       If lPos1 > 0 Then
           If IsNothing(vDelimiter2) Then
               ' Without an end delimiter, everything from the start position to the end of the
               ' string is returned.
               sReturn = Mid(sString, lPos1)
           Else
               ' LeftStr applies its own rules to the remainder. A missing end delimiter keeps the
               ' whole remainder, an end delimiter right at its start gives "" when excluded, and
               ' a number for vDelimiter2 acts as a length.
               sReturn = LeftStr(Mid(sString, lPos1), vDelimiter2, bDelimiter)
           End If
       End If
       Return sReturn
L0:
       Return ""
   End Function
#End Region

#Region "Rückgabe des aktuellen Tages als string"
   Public Function Anz_Date() As String
       Try
           ' ToLongDateString formats today's date with the current culture's long date pattern,
           ' so the wording and order follow the machine's regional settings.
           Anz_Date = Today.ToLongDateString
       Catch ex As FormatException
           ' On a formatting failure the caller gets a fixed text instead of an exception. Only
           ' FormatException is caught; other exception types still propagate.
           Anz_Date = "Invalid Time"
       End Try
   End Function
#End Region

#Region " Hilfsmodul zum prüfen ob im angegebenen File der Eintrag steht "
   ''' <summary>
   ''' Checks whether FaFile contains FaRecord as a complete line, so a record that appears only
   ''' inside a longer line does not count. A missing file gives False without opening anything.
   ''' </summary>
   Function isFavorit(ByVal FaFile As String, ByVal FaRecord As String) As Boolean
       ' auf Fehler testen; Rückgabewert überprüfen
       On Error GoTo L0
       Dim strFile As String
       Dim vFile As System.IO.FileStream
       Dim _result As Integer
       ' Set first so that both the missing-file path and the error handler return False unless a
       ' match has already been found.
       isFavorit = False
       If File.Exists(FaFile) = True Then
           ' Read access is enough, so a read-only file opens too. A file locked by another
           ' process fails to open, and the error handler then returns False.
           vFile = New FileStream(FaFile, FileMode.Open, FileAccess.Read)  'Datei öffnen
           ' Encoding.Default decodes the file with the system default encoding. A file written in
           ' another encoding can have its non-ASCII characters read differently and then fail to
           ' match.
           Dim VEditor As New StreamReader(vFile, System.Text.Encoding.Default) 'Öffnen
           ' Peek returns -1 at the end of the stream, so the loop reads line by line until a
           ' match or the end; an empty file gives False.
           While VEditor.Peek > -1
               strFile = VEditor.ReadLine()
               ' With ignoreCase False the comparison is case-sensitive and culture-aware, and 0
               ' means the line equals FaRecord. Trailing spaces on a line therefore prevent a
               ' match.
               _result = String.Compare(strFile, FaRecord, False)
               If _result = 0 Then
                   isFavorit = True
                   ' The loop stops at the first match, so later lines are not read.
                   Exit While
               End If
           End While
           ' Closing the StreamReader also closes the FileStream it wraps.
           VEditor.Close()          ' Datei wieder schließen sonst Fehlermeldung beim löschen
       End If
       Exit Function
L0:
       ' This handler is reached only through an error, and it returns whatever isFavorit holds at
       ' that point.
       Return isFavorit
   End Function
#End Region

End Module
