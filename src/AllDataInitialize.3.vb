' Builds a lookup table by writing the label "STRAIGHTSIDE", "DIAMETER" or "LIQLEVEL" into
' selected positions of the shared AllDataScaleUp array, leaving every other position from 0 to
' 2200 as an empty string. The routine blanks the whole range first and then writes labels at
' fixed indices, so the result never depends on what the array held before. Calling it again
' discards any label written into this range elsewhere. Most indices come in repeating groups with
' a fixed stride, so many blocks share the same internal gaps.
Partial Module AllDataInitialize

    Public Sub FillAllScaleUpList()

        ' The loop covers 0 through 2200 inclusive, so AllDataScaleUp needs an upper bound of at
        ' least 2200 or the assignment throws IndexOutOfRangeException. Blanking first is what
        ' makes unlisted indices such as 55 read as "" rather than a leftover value.
        For iK = 0 To 2200
            AllDataScaleUp(iK) = ""
        Next
        ' Indices 48 to 50 are the only STRAIGHTSIDE entries. No index below is assigned twice, so
        ' each label set here is final.
        AllDataScaleUp(48) = "STRAIGHTSIDE"
        AllDataScaleUp(49) = "STRAIGHTSIDE"
        AllDataScaleUp(50) = "STRAIGHTSIDE"
        'высота конуса-коуша и мерник
        AllDataScaleUp(51) = "DIAMETER"
        AllDataScaleUp(52) = "DIAMETER"
        AllDataScaleUp(53) = "DIAMETER"
        AllDataScaleUp(54) = "DIAMETER"

        AllDataScaleUp(56) = "DIAMETER"

        AllDataScaleUp(59) = "DIAMETER"

        AllDataScaleUp(63) = "DIAMETER"

        AllDataScaleUp(64) = "DIAMETER"

        ' 69 and 73 are the only LIQLEVEL entries, and 70 to 72 stay empty.
        AllDataScaleUp(69) = "LIQLEVEL"
        AllDataScaleUp(73) = "LIQLEVEL"

        'оси Y всех ячеек и чанов
        AllDataScaleUp(157) = "DIAMETER"
        AllDataScaleUp(158) = "DIAMETER"
        AllDataScaleUp(159) = "DIAMETER"
        AllDataScaleUp(160) = "DIAMETER"
        AllDataScaleUp(161) = "DIAMETER"

        AllDataScaleUp(163) = "DIAMETER"

        AllDataScaleUp(171) = "DIAMETER"

        AllDataScaleUp(173) = "DIAMETER"

        AllDataScaleUp(174) = "DIAMETER"

        AllDataScaleUp(179) = "DIAMETER"

        AllDataScaleUp(185) = "DIAMETER"

        AllDataScaleUp(189) = "DIAMETER"
        AllDataScaleUp(190) = "DIAMETER"

        AllDataScaleUp(192) = "DIAMETER"
        AllDataScaleUp(193) = "DIAMETER"

        AllDataScaleUp(195) = "DIAMETER"
        AllDataScaleUp(196) = "DIAMETER"

        ' Four blocks start at 219, 237, 255 and 273, a stride of 18. Each block labels offsets 0
        ' to 3 and 6 to 7, for example 219 to 222 and 225 to 226, leaving offsets 4 and 5 empty.
        AllDataScaleUp(219) = "DIAMETER"
        AllDataScaleUp(220) = "DIAMETER"
        AllDataScaleUp(221) = "DIAMETER"
        AllDataScaleUp(222) = "DIAMETER"

        AllDataScaleUp(225) = "DIAMETER"
        AllDataScaleUp(226) = "DIAMETER"

        AllDataScaleUp(237) = "DIAMETER"
        AllDataScaleUp(238) = "DIAMETER"
        AllDataScaleUp(239) = "DIAMETER"
        AllDataScaleUp(240) = "DIAMETER"

        AllDataScaleUp(243) = "DIAMETER"
        AllDataScaleUp(244) = "DIAMETER"

        AllDataScaleUp(255) = "DIAMETER"
        AllDataScaleUp(256) = "DIAMETER"
        AllDataScaleUp(257) = "DIAMETER"
        AllDataScaleUp(258) = "DIAMETER"

        AllDataScaleUp(261) = "DIAMETER"
        AllDataScaleUp(262) = "DIAMETER"

        AllDataScaleUp(273) = "DIAMETER"
        AllDataScaleUp(274) = "DIAMETER"
        AllDataScaleUp(275) = "DIAMETER"
        AllDataScaleUp(276) = "DIAMETER"

        AllDataScaleUp(279) = "DIAMETER"
        AllDataScaleUp(280) = "DIAMETER"

        ' Four blocks of seven consecutive indices start at 294, 305, 316 and 327, a stride of 11.
        ' This leaves four empty indices between blocks, for example 301 to 304.
        AllDataScaleUp(294) = "DIAMETER"
        AllDataScaleUp(295) = "DIAMETER"
        AllDataScaleUp(296) = "DIAMETER"
        AllDataScaleUp(297) = "DIAMETER"
        AllDataScaleUp(298) = "DIAMETER"
        AllDataScaleUp(299) = "DIAMETER"
        AllDataScaleUp(300) = "DIAMETER"

        AllDataScaleUp(305) = "DIAMETER"
        AllDataScaleUp(306) = "DIAMETER"
        AllDataScaleUp(307) = "DIAMETER"
        AllDataScaleUp(308) = "DIAMETER"
        AllDataScaleUp(309) = "DIAMETER"
        AllDataScaleUp(310) = "DIAMETER"
        AllDataScaleUp(311) = "DIAMETER"

        AllDataScaleUp(316) = "DIAMETER"
        AllDataScaleUp(317) = "DIAMETER"
        AllDataScaleUp(318) = "DIAMETER"
        AllDataScaleUp(319) = "DIAMETER"
        AllDataScaleUp(320) = "DIAMETER"
        AllDataScaleUp(321) = "DIAMETER"
        AllDataScaleUp(322) = "DIAMETER"

        AllDataScaleUp(327) = "DIAMETER"
        AllDataScaleUp(328) = "DIAMETER"
        AllDataScaleUp(329) = "DIAMETER"
        AllDataScaleUp(330) = "DIAMETER"
        AllDataScaleUp(331) = "DIAMETER"
        AllDataScaleUp(332) = "DIAMETER"
        AllDataScaleUp(333) = "DIAMETER"

        ' Blocks of five start at 337, 344, 351 and 358, a stride of 7, leaving two empty indices
        ' such as 342 and 343 between them.
        AllDataScaleUp(337) = "DIAMETER"
        AllDataScaleUp(338) = "DIAMETER"
        AllDataScaleUp(339) = "DIAMETER"
        AllDataScaleUp(340) = "DIAMETER"
        AllDataScaleUp(341) = "DIAMETER"

        AllDataScaleUp(344) = "DIAMETER"
        AllDataScaleUp(345) = "DIAMETER"
        AllDataScaleUp(346) = "DIAMETER"
        AllDataScaleUp(347) = "DIAMETER"
        AllDataScaleUp(348) = "DIAMETER"

        AllDataScaleUp(351) = "DIAMETER"
        AllDataScaleUp(352) = "DIAMETER"
        AllDataScaleUp(353) = "DIAMETER"
        AllDataScaleUp(354) = "DIAMETER"
        AllDataScaleUp(355) = "DIAMETER"

        AllDataScaleUp(358) = "DIAMETER"
        AllDataScaleUp(359) = "DIAMETER"
        AllDataScaleUp(360) = "DIAMETER"
        AllDataScaleUp(361) = "DIAMETER"
        AllDataScaleUp(362) = "DIAMETER"

        AllDataScaleUp(364) = "DIAMETER"
        AllDataScaleUp(365) = "DIAMETER"
        AllDataScaleUp(366) = "DIAMETER"
        AllDataScaleUp(367) = "DIAMETER"
        AllDataScaleUp(368) = "DIAMETER"

        ' 364 to 368 is followed by the pair 376 and 377, then blocks of five at 379, 385 and 391,
        ' a stride of 6, each separated by one empty index such as 384.
        AllDataScaleUp(376) = "DIAMETER"
        AllDataScaleUp(377) = "DIAMETER"

        AllDataScaleUp(379) = "DIAMETER"
        AllDataScaleUp(380) = "DIAMETER"
        AllDataScaleUp(381) = "DIAMETER"
        AllDataScaleUp(382) = "DIAMETER"
        AllDataScaleUp(383) = "DIAMETER"

        AllDataScaleUp(385) = "DIAMETER"
        AllDataScaleUp(386) = "DIAMETER"
        AllDataScaleUp(387) = "DIAMETER"
        AllDataScaleUp(388) = "DIAMETER"
        AllDataScaleUp(389) = "DIAMETER"

        AllDataScaleUp(391) = "DIAMETER"
        AllDataScaleUp(392) = "DIAMETER"
        AllDataScaleUp(393) = "DIAMETER"
        AllDataScaleUp(394) = "DIAMETER"
        AllDataScaleUp(395) = "DIAMETER"

        ' Blocks start at 406, 426, 446 and 466, a stride of 20. Each labels offsets 0, 2, 4, 5
        ' and 7, for example 406, 408, 410, 411 and 413.
        AllDataScaleUp(406) = "DIAMETER"
        AllDataScaleUp(408) = "DIAMETER"
        AllDataScaleUp(410) = "DIAMETER"
        AllDataScaleUp(411) = "DIAMETER"
        AllDataScaleUp(413) = "DIAMETER"

        AllDataScaleUp(426) = "DIAMETER"
        AllDataScaleUp(428) = "DIAMETER"
        AllDataScaleUp(430) = "DIAMETER"
        AllDataScaleUp(431) = "DIAMETER"
        AllDataScaleUp(433) = "DIAMETER"

        AllDataScaleUp(446) = "DIAMETER"
        AllDataScaleUp(448) = "DIAMETER"
        AllDataScaleUp(450) = "DIAMETER"
        AllDataScaleUp(451) = "DIAMETER"
        AllDataScaleUp(453) = "DIAMETER"

        AllDataScaleUp(466) = "DIAMETER"
        AllDataScaleUp(468) = "DIAMETER"
        AllDataScaleUp(470) = "DIAMETER"
        AllDataScaleUp(471) = "DIAMETER"
        AllDataScaleUp(473) = "DIAMETER"

        ' Blocks start at 481, 496, 511 and 526, a stride of 15. Each labels offsets 0, 5, 6, 8
        ' and 9, for example 481, 486, 487, 489 and 490.
        AllDataScaleUp(481) = "DIAMETER"
        AllDataScaleUp(486) = "DIAMETER"
        AllDataScaleUp(487) = "DIAMETER"
        AllDataScaleUp(489) = "DIAMETER"
        AllDataScaleUp(490) = "DIAMETER"

        AllDataScaleUp(496) = "DIAMETER"
        AllDataScaleUp(501) = "DIAMETER"
        AllDataScaleUp(502) = "DIAMETER"
        AllDataScaleUp(504) = "DIAMETER"
        AllDataScaleUp(505) = "DIAMETER"

        AllDataScaleUp(511) = "DIAMETER"
        AllDataScaleUp(516) = "DIAMETER"
        AllDataScaleUp(517) = "DIAMETER"
        AllDataScaleUp(519) = "DIAMETER"
        AllDataScaleUp(520) = "DIAMETER"

        AllDataScaleUp(526) = "DIAMETER"
        AllDataScaleUp(531) = "DIAMETER"
        AllDataScaleUp(532) = "DIAMETER"
        AllDataScaleUp(534) = "DIAMETER"
        AllDataScaleUp(535) = "DIAMETER"

        '662......669
        AllDataScaleUp(662) = "DIAMETER"
        AllDataScaleUp(663) = "DIAMETER"
        AllDataScaleUp(664) = "DIAMETER"
        AllDataScaleUp(665) = "DIAMETER"

        AllDataScaleUp(668) = "DIAMETER"
        AllDataScaleUp(669) = "DIAMETER"

        '680......687
        AllDataScaleUp(680) = "DIAMETER"
        AllDataScaleUp(681) = "DIAMETER"
        AllDataScaleUp(682) = "DIAMETER"
        AllDataScaleUp(683) = "DIAMETER"

        AllDataScaleUp(686) = "DIAMETER"
        AllDataScaleUp(687) = "DIAMETER"

        '698......705
        AllDataScaleUp(698) = "DIAMETER"
        AllDataScaleUp(699) = "DIAMETER"
        AllDataScaleUp(700) = "DIAMETER"
        AllDataScaleUp(701) = "DIAMETER"

        AllDataScaleUp(704) = "DIAMETER"
        AllDataScaleUp(705) = "DIAMETER"
        '716......723
        AllDataScaleUp(716) = "DIAMETER"
        AllDataScaleUp(717) = "DIAMETER"
        AllDataScaleUp(718) = "DIAMETER"
        AllDataScaleUp(719) = "DIAMETER"

        AllDataScaleUp(722) = "DIAMETER"
        AllDataScaleUp(723) = "DIAMETER"

    End Sub

End Module
