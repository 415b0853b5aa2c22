/// <summary>
/// Maps unsigned 32-bit codes to message strings. Each constant names a code, and its identifier
/// repeats the code's hexadecimal value in decimal. GetMessage switches on a code and returns the
/// result of one of several StringDecoder.DecodeString calls. Every branch passes the same empty
/// first argument and a second argument from 0 to 8, so that integer is the only thing that differs
/// between branches. Many codes share a branch through stacked case labels, and any code without a
/// label, including Code0, yields null. The class holds only constants and a static method, so
/// nothing has to be called or set up first.
/// </summary>
public class ErrorCodes
{
/// <summary>
/// Zero has no case label in GetMessage, so passing it returns null rather than a decoded string.
/// </summary>
public const uint Code0 = 0x00000000;
/// <summary>
/// Each value from here through Code536870912 sets a single bit in the top byte (0x01, 0x02, 0x04,
/// 0x08, 0x10 or 0x20), and the longer codes below reuse those top bytes; for example 0x01000400
/// keeps the 0x01 of Code16777216.
/// </summary>
public const uint Code16777216 = 0x01000000 ;
public const uint Code33554432 = 0x02000000 ;
public const uint Code67108864 = 0x04000000 ;
public const uint Code134217728 = 0x08000000 ;
public const uint Code268435456 = 0x10000000 ;
public const uint Code536870912 = 0x20000000 ;
/// <summary>
/// These keep top byte 0x01, set further bits in the middle bytes and leave the low byte zero; the
/// decimal name is the whole value, e.g. 0x01000100 is 16777216 + 256 = 16777472.
/// </summary>
public const uint Code16777472 = 0x01000100 ;
public const uint Code16777728 = 0x01000200 ;
public const uint Code16778240 = 0x01000400 ;
public const uint Code16779264 = 0x01000800 ;
public const uint Code16781312 = 0x01001000 ;
public const uint Code16785408 = 0x01002000 ;
public const uint Code16793600 = 0x01004000 ;
public const uint Code16809984 = 0x01008000 ;
public const uint Code16842752 = 0x01010000 ;
public const uint Code16908288 = 0x01020000 ;
public const uint Code16908544 = 0x01020100 ;
public const uint Code16908800 = 0x01020200 ;
public const uint Code17825792 = 0x01100000 ;
public const uint Code17826048 = 0x01100100 ;
/// <summary>
/// From here each value adds a small count, starting at 1, to the low byte of one of the bases
/// above; for example 0x0100080A is base 0x01000800 plus 10, which gives 16779264 + 10 = 16779274
/// and matches its name.
/// </summary>
public const uint Code16778241 = 0x01000401 ;
public const uint Code16778242 = 0x01000402 ;
public const uint Code16779265 = 0x01000801 ;
public const uint Code16779266 = 0x01000802 ;
public const uint Code16779267 = 0x01000803 ;
public const uint Code16779268 = 0x01000804 ;
public const uint Code16779269 = 0x01000805 ;
public const uint Code16779270 = 0x01000806 ;
public const uint Code16779271 = 0x01000807 ;
public const uint Code16779272 = 0x01000808 ;
public const uint Code16779273 = 0x01000809 ;
public const uint Code16779274 = 0x0100080A ;
public const uint Code16781313 = 0x01001001 ;
public const uint Code16781314 = 0x01001002 ;
public const uint Code16781315 = 0x01001003 ;
public const uint Code16781316 = 0x01001004 ;
public const uint Code16781317 = 0x01001005 ;
public const uint Code16781318 = 0x01001006 ;
public const uint Code16781319 = 0x01001007 ;
public const uint Code16781320 = 0x01001008 ;
public const uint Code16781321 = 0x01001009 ;
public const uint Code16785409 = 0x01002001 ;
public const uint Code16785410 = 0x01002002 ;
public const uint Code16793601 = 0x01004001 ;
public const uint Code16793602 = 0x01004002 ;
public const uint Code16793603 = 0x01004003 ;
public const uint Code16793604 = 0x01004004 ;
public const uint Code16809985 = 0x01008001 ;
public const uint Code16809986 = 0x01008002 ;
public const uint Code16809987 = 0x01008003 ;
public const uint Code16809988 = 0x01008004 ;
public const uint Code16809989 = 0x01008005 ;
public const uint Code16809990 = 0x01008006 ;
public const uint Code16809991 = 0x01008007 ;
public const uint Code16809992 = 0x01008008 ;
public const uint Code16842753 = 0x01010001 ;
public const uint Code16908289 = 0x01020001 ;
public const uint Code16908290 = 0x01020002 ;
public const uint Code16908291 = 0x01020003 ;
public const uint Code16908292 = 0x01020004 ;
public const uint Code16908293 = 0x01020005 ;
public const uint Code16908294 = 0x01020006 ;
public const uint Code16908295 = 0x01020007 ;
public const uint Code16908296 = 0x01020008 ;
public const uint Code16908545 = 0x01020101 ;
public const uint Code16908546 = 0x01020102 ;
public const uint Code16908547 = 0x01020103 ;
public const uint Code16908548 = 0x01020104 ;
public const uint Code16908549 = 0x01020105 ;
public const uint Code16908551 = 0x01020107 ;
public const uint Code16908552 = 0x01020108 ;
/// <summary>
/// The 0x02 group follows the same layout as the 0x01 group, with bases whose low byte is zero
/// listed first and the counted values built on them after.
/// </summary>
public const uint Code33554688 = 0x02000100 ;
public const uint Code33554944 = 0x02000200 ;
public const uint Code33555456 = 0x02000400 ;
public const uint Code33556480 = 0x02000800 ;
public const uint Code33558528 = 0x02001000 ;
public const uint Code33562624 = 0x02002000 ;
public const uint Code33570816 = 0x02004000 ;
public const uint Code33816576 = 0x02040000 ;
public const uint Code33619968 = 0x02010000 ;
public const uint Code33685504 = 0x02020000 ;
/// <summary>
/// Code33816576Alias has the same value as Code33816576 (0x02040000), so a switch can label only
/// one of them; GetMessage labels Code33816576, and passing either constant reaches that same
/// branch.
/// </summary>
public const uint Code33816576Alias = 0x02040000 ;
public const uint Code33555457 = 0x02000401 ;
public const uint Code33555458 = 0x02000402 ;
public const uint Code33556481 = 0x02000801 ;
public const uint Code33556482 = 0x02000802 ;
public const uint Code33556483 = 0x02000803 ;
public const uint Code33558529 = 0x02001001 ;
public const uint Code33558530 = 0x02001002 ;
public const uint Code33558531 = 0x02001003 ;
public const uint Code33558532 = 0x02001004 ;
public const uint Code33558533 = 0x02001005 ;
public const uint Code33558534 = 0x02001006 ;
public const uint Code33562625 = 0x02002001 ;
public const uint Code33562626 = 0x02002002 ;
public const uint Code33562627 = 0x02002003 ;
public const uint Code33562628 = 0x02002004 ;
public const uint Code33562629 = 0x02002005 ;
public const uint Code33562630 = 0x02002006 ;
public const uint Code33562631 = 0x02002007 ;
public const uint Code33562632 = 0x02002008 ;
public const uint Code33562633 = 0x02002009 ;
public const uint Code33562634 = 0x0200200A ;
public const uint Code33570817 = 0x02004001 ;
public const uint Code33570818 = 0x02004002 ;
public const uint Code33570819 = 0x02004003 ;
public const uint Code33570820 = 0x02004004 ;
public const uint Code33570821 = 0x02004005 ;
public const uint Code33570822 = 0x02004006 ;
public const uint Code33570823 = 0x02004007 ;
public const uint Code33570824 = 0x02004008 ;
/// <summary>
/// These are declared out of numeric order (0x02004011 comes before 0x0200400B), which has no
/// effect because constants are matched by value, not by position.
/// </summary>
public const uint Code33570833 = 0x02004011 ;
public const uint Code33570827 = 0x0200400B ;
public const uint Code33570829 = 0x0200400D ;
public const uint Code33570828 = 0x0200400C ;
public const uint Code33570825 = 0x02004009 ;
public const uint Code33570826 = 0x0200400A ;
public const uint Code33570830 = 0x0200400E ;
public const uint Code33570831 = 0x0200400F ;
public const uint Code33570832 = 0x02004010 ;
public const uint Code33685505 = 0x02020001 ;
public const uint Code33685506 = 0x02020002 ;
public const uint Code33685507 = 0x02020003 ;
public const uint Code33685508 = 0x02020004 ;
public const uint Code33685509 = 0x02020005 ;
public const uint Code33685510 = 0x02020006 ;
public const uint Code33685511 = 0x02020007 ;
/// <summary>
/// The 0x08 group has three bases, 0x08000800, 0x08001000 and 0x08002000, and the counted values
/// after them build on those bases.
/// </summary>
public const uint Code134219776 = 0x08000800 ;
public const uint Code134221824 = 0x08001000 ;
public const uint Code134225920 = 0x08002000 ;
public const uint Code134219777 = 0x08000801 ;
public const uint Code134221825 = 0x08001001 ;
public const uint Code134221826 = 0x08001002 ;
public const uint Code134221827 = 0x08001003 ;
public const uint Code134221828 = 0x08001004 ;
public const uint Code134225921 = 0x08002001 ;
public const uint Code134225922 = 0x08002002 ;
public const uint Code134225923 = 0x08002003 ;
public const uint Code134225924 = 0x08002004 ;
/// <summary>
/// Code67108866 adds 2 to the 0x04000000 base and shares that base's branch in GetMessage.
/// </summary>
public const uint Code67108866 = 0x04000002 ;
/// <summary>
/// Neither 0x10000001 nor 0x10000002 has a case label, so GetMessage returns null for both, while
/// their base 0x10000000 has its own branch.
/// </summary>
public const uint Code268435457 = 0x10000001 ;
public const uint Code268435458 = 0x10000002 ;

/// <summary>
/// Returns a message only when the code exactly matches a case label; a code is never reduced to
/// its base bits. For example, 0x01020106 returns null even though its base 0x01020100 has a
/// branch, so callers must handle a null result.
/// </summary>
public static string GetMessage(uint code)
{
    // Case labels must be distinct compile-time constants, so adding a code whose value already
    // has a label fails to compile, and the order of the cases does not change which branch runs.
    switch (code)
    {
        // Stacked labels share one block: the base codes of the 0x01 group and a few counted
        // codes, such as 0x01000401 and 0x01000402, all make the call with second argument 8.
        case Code16777216:
        case Code16777472:
        case Code16777728:
        case Code16778240:
        case Code16778241:
        case Code16778242:
        case Code16779264:
        case Code16779265:
        case Code16781312:
        case Code16785408:
        case Code16793600:
        case Code16809984:
        case Code16908288:
        case Code16908544:
        case Code16908800:
        {
            return StringDecoder.DecodeString("", 8);
        }
        // From here each block handles one code or a small set, and the blocks are sorted neither
        // by code value nor by argument, so finding a code means searching for its constant name.
        case Code16779266:
        case Code16779267:
        {
            return StringDecoder.DecodeString("", 1);
        }
        case Code16779270:
        case Code16779272:
        {
            return StringDecoder.DecodeString("", 3);
        }
        case Code16779271:
        {
            return StringDecoder.DecodeString("", 7);
        }
        // Code16785409 and Code16781313 sit in separate blocks yet make the identical call with
        // argument 2, as do several other pairs below; merging them into stacked labels would keep
        // each code's call the same.
        case Code16785409:
        {
            return StringDecoder.DecodeString("", 2);
        }
        case Code16781313:
        {
            return StringDecoder.DecodeString("", 2);
        }
        case Code16781316:
        {
            return StringDecoder.DecodeString("", 8);
        }
        case Code16781315:
        {
            return StringDecoder.DecodeString("", 2);
        }
        case Code16781314:
        {
            return StringDecoder.DecodeString("", 8);
        }
        case Code16781320:
        {
            return StringDecoder.DecodeString("", 6);
        }
        case Code16781321:
        {
            return StringDecoder.DecodeString("", 1);
        }
        // Five codes from five different bases share argument 5 here, so the grouping follows the
        // argument rather than the numeric family.
        case Code16779269:
        case Code16779274:
        case Code16781319:
        case Code16809987:
        case Code16908291:
        {
            return StringDecoder.DecodeString("", 5);
        }
        case Code16781318:
        {
            return StringDecoder.DecodeString("", 4);
        }
        case Code16785410:
        case Code16793603:
        {
            return StringDecoder.DecodeString("", 6);
        }
        // Eight codes drawn from six different bases share argument 1 in this block.
        case Code16779268:
        case Code16779273:
        case Code16781317:
        case Code16793604:
        case Code16809988:
        case Code16809991:
        case Code16908296:
        case Code16908552:
        {
            return StringDecoder.DecodeString("", 1);
        }
        case Code16793602:
        {
            return StringDecoder.DecodeString("", 8);
        }
        case Code16793601:
        {
            return StringDecoder.DecodeString("", 5);
        }
        case Code16809985:
        {
            return StringDecoder.DecodeString("", 6);
        }
        case Code16809992:
        {
            return StringDecoder.DecodeString("", 4);
        }
        case Code16809989:
        {
            return StringDecoder.DecodeString("", 7);
        }
        case Code16809990:
        case Code16908295:
        case Code16908551:
        {
            return StringDecoder.DecodeString("", 8);
        }
        case Code16809986:
        {
            return StringDecoder.DecodeString("", 3);
        }
        case Code17825792:
        case Code17826048:
        {
            return StringDecoder.DecodeString("", 6);
        }
        case Code16842753:
        {
            return StringDecoder.DecodeString("", 1);
        }
        case Code16908292:
        {
            return StringDecoder.DecodeString("", 3);
        }
        case Code16908293:
        {
            return StringDecoder.DecodeString("", 1);
        }
        case Code16908289:
        {
            return StringDecoder.DecodeString("", 8);
        }
        case Code16908290:
        {
            return StringDecoder.DecodeString("", 2);
        }
        case Code16908545:
        {
            return StringDecoder.DecodeString("", 3);
        }
        case Code16908546:
        {
            return StringDecoder.DecodeString("", 4);
        }
        case Code16908549:
        {
            return StringDecoder.DecodeString("", 8);
        }
        case Code16908548:
        {
            return StringDecoder.DecodeString("", 4);
        }
        case Code16908547:
        {
            return StringDecoder.DecodeString("", 2);
        }
        // Like the first block, this one collects the base codes of its group, here the 0x02
        // group. It also includes the counted codes 0x02000401, 0x02000402 and 0x02020003 through
        // 0x02020006, and all of them share argument 2.
        case Code33554432:
        case Code33554688:
        case Code33554944:
        case Code33555456:
        case Code33555457:
        case Code33555458:
        case Code33556480:
        case Code33558528:
        case Code33562624:
        case Code33570816:
        case Code33619968:
        case Code33685504:
        case Code33685507:
        case Code33685508:
        case Code33685509:
        case Code33685510:
        case Code33816576:
        {
            return StringDecoder.DecodeString("", 2);
        }
        case Code33556481:
        {
            return StringDecoder.DecodeString("", 4);
        }
        case Code33556482:
        {
            return StringDecoder.DecodeString("", 4);
        }
        case Code33556483:
        {
            return StringDecoder.DecodeString("", 2);
        }
        case Code33558529:
        case Code33570833:
        case Code33685511:
        {
            return StringDecoder.DecodeString("", 5);
        }
        case Code33558530:
        {
            return StringDecoder.DecodeString("", 4);
        }
        case Code33558531:
        {
            return StringDecoder.DecodeString("", 6);
        }
        case Code33562625:
        {
            return StringDecoder.DecodeString("", 1);
        }
        case Code33562626:
        {
            return StringDecoder.DecodeString("", 1);
        }
        case Code33562627:
        {
            return StringDecoder.DecodeString("", 4);
        }
        case Code33562628:
        case Code33685506:
        {
            return StringDecoder.DecodeString("", 2);
        }
        case Code33558532:
        {
            return StringDecoder.DecodeString("", 2);
        }
        case Code33558533:
        case Code33562630:
        {
            return StringDecoder.DecodeString("", 8);
        }
        case Code33570824:
        {
            return StringDecoder.DecodeString("", 6);
        }
        case Code33558534:
        case Code33562631:
        {
            return StringDecoder.DecodeString("", 2);
        }
        // Argument 0 is the lowest second value used. It appears for 0x02002005, 0x02002008,
        // 0x02002009, 0x02004010, 0x08001003 and 0x08002002.
        case Code33562629:
        {
            return StringDecoder.DecodeString("", 0);
        }
        case Code33562633:
        {
            return StringDecoder.DecodeString("", 0);
        }
        case Code33562634:
        {
            return StringDecoder.DecodeString("", 6);
        }
        case Code33562632:
        {
            return StringDecoder.DecodeString("", 0);
        }
        case Code33570823:
        {
            return StringDecoder.DecodeString("", 2);
        }
        case Code33570820:
        {
            return StringDecoder.DecodeString("", 6);
        }
        case Code33570817:
        {
            return StringDecoder.DecodeString("", 8);
        }
        case Code33570818:
        {
            return StringDecoder.DecodeString("", 4);
        }
        case Code33570825:
        case Code33570830:
        {
            return StringDecoder.DecodeString("", 3);
        }
        case Code33570826:
        {
            return StringDecoder.DecodeString("", 1);
        }
        case Code33570831:
        {
            return StringDecoder.DecodeString("", 3);
        }
        case Code33570832:
        {
            return StringDecoder.DecodeString("", 0);
        }
        case Code33570827:
        {
            return StringDecoder.DecodeString("", 2);
        }
        case Code33570828:
        case Code33570829:
        {
            return StringDecoder.DecodeString("", 6);
        }
        case Code33570819:
        {
            return StringDecoder.DecodeString("", 7);
        }
        case Code33570821:
        {
            return StringDecoder.DecodeString("", 3);
        }
        case Code33570822:
        {
            return StringDecoder.DecodeString("", 6);
        }
        case Code33685505:
        {
            return StringDecoder.DecodeString("", 6);
        }
        // Base 0x08000000 has a branch of its own, unlike the 0x01 and 0x02 bases, which share
        // blocks with counted codes.
        case Code134217728:
        {
            return StringDecoder.DecodeString("", 3);
        }
        case Code134219776:
        case Code134219777:
        {
            return StringDecoder.DecodeString("", 1);
        }
        case Code134221824:
        case Code134221825:
        {
            return StringDecoder.DecodeString("", 2);
        }
        case Code134221826:
        {
            return StringDecoder.DecodeString("", 5);
        }
        case Code134221828:
        {
            return StringDecoder.DecodeString("", 6);
        }
        case Code134221827:
        case Code134225922:
        {
            return StringDecoder.DecodeString("", 0);
        }
        // The base 0x04000000 and its counted code 0x04000002 share argument 7; 0x04000001 is not
        // declared and has no label, so it falls through to null.
        case Code67108864:
        case Code67108866:
        {
            return StringDecoder.DecodeString("", 7);
        }
        case Code134225920:
        case Code134225921:
        case Code134225923:
        case Code134225924:
        {
            return StringDecoder.DecodeString("", 2);
        }
        // 0x10000000 is the last labelled code, and 0x20000000 (Code536870912) has no label at
        // all.
        case Code268435456:
        {
            return StringDecoder.DecodeString("", 6);
        }
    }
    // Reached only when no label matches, for example for Code0, Code536870912, Code268435457,
    // Code268435458 or any undeclared value, so a caller must check for null before using the
    // result.
    return null;
}
}
