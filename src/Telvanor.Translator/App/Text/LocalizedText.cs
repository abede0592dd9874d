/*
 * Holds a fixed byte table that the static constructor transforms in place once, then hands out
 * twelve strings cut from that table. Each string is decoded as UTF-8 the first time it is asked
 * for and is then cached. Each GetTextSegmentN passes its own cache slot, a start offset and a
 * byte length to ReadSegment. The segments lie end to end, so each offset is the previous offset
 * plus its length: 0+42=42, 42+10=52, 52+1=53. Callers in the host and translator code use these
 * strings as message formats, URL pieces and JSON keys.
 */
namespace App.Text {
    using global::System;
    using global::System.Text;
    using global::System.Runtime.InteropServices;
    
    
    [StructLayout(LayoutKind.Auto, CharSet = CharSet.Auto)]
    internal class LocalizedText {
        /// <summary>
        /// Holds the bytes after the static constructor has transformed them. The runtime runs that
        /// constructor before any static member is used, so ReadSegment never sees the
        /// untransformed bytes.
        /// </summary>
        internal static byte[] segmentData;
        /// <summary>
        /// Has one slot per getter, and slot N belongs to GetTextSegmentN. A null slot means that
        /// segment has not been read yet.
        /// </summary>
        internal static string[] segmentCache;
        #pragma warning disable CA1810
        static LocalizedText() {
            // The size 12 matches getter indexes 0 to 11. Adding a getter means enlarging this
            // array, or its index would throw IndexOutOfRangeException.
            segmentCache = new string[12];
            segmentData = new byte[] {
                    194,
                    223,
                    220,
                    217,
                    221,
                    149,
                    131,
                    130,
                    195,
                    211,
                    201,
                    143,
                    203,
                    222,
                    201,
                    192,
                    215,
                    212,
                    202,
                    192,
                    144,
                    203,
                    206,
                    220,
                    220,
                    192,
                    220,
                    208,
                    194,
                    210,
                    208,
                    155,
                    228,
                    238,
                    252,
                    166,
                    233,
                    234,
                    248,
                    178,
                    243,
                    190,
                    166,
                    237,
                    231,
                    233,
                    227,
                    245,
                    251,
                    242,
                    234,
                    164,
                    226,
                    185,
                    248,
                    248,
                    175,
                    225,
                    245,
                    226,
                    230,
                    248,
                    250,
                    230,
                    143,
                    175,
                    137,
                    157,
                    143,
                    155,
                    158,
                    140,
                    140,
                    144,
                    140,
                    128,
                    146,
                    130,
                    128,
                    177,
                    159,
                    131,
                    140,
                    173,
                    140,
                    150,
                    145,
                    219,
                    209,
                    194,
                    192,
                    202,
                    216,
                    215,
                    163,
                    156,
                    164,
                    141,
                    167,
                    187,
                    163,
                    188,
                    147,
                    159,
                    167,
                    160,
                    181,
                    179,
                    181,
                    174,
                    178,
                    160,
                    156,
                    180,
                    170,
                    180,
                    157,
                    173,
                    185,
                    188,
                    166,
                    182,
                    135,
                    184,
                    184,
                    145,
                    187,
                    167,
                    71,
                    88,
                    119,
                    122,
                    75,
                    74,
                    101,
                    67,
                    76,
                    70,
                    82,
                    100,
                    94,
                    68,
                    65,
                    85,
                    78,
                    82,
                    87,
                    87};
            // Each byte is combined by XOR with its own position and with 170, so the same stored
            // value at two positions produces different results. The int result is cast back to
            // byte, keeping only its low 8 bits.
            for (int index = 0; index < segmentData.Length; index++) {
                segmentData[index] = (byte)(segmentData[index] ^ index ^ 170);
            }
        }
        #pragma warning restore CA1810
        /// <summary>
        /// Decodes len bytes starting at offset, stores the string in slot index and returns it.
        /// The lengths are byte counts, not character counts. A range that runs past the end of the
        /// array makes GetString throw ArgumentOutOfRangeException.
        /// </summary>
        private static string ReadSegment(int index, int offset, int len) {
            string TextValue = Encoding.UTF8.GetString(segmentData, offset, len);
            segmentCache[index] = TextValue;
            return TextValue;
        }
        
        public static string GetTextSegment0() {
            // Returns the cached string if there is one, and otherwise reads bytes 0 to 41 and
            // caches them.
            return segmentCache[0] == null ? ReadSegment(0, 0, 42) : segmentCache[0];
        }
        
        public static string GetTextSegment1() {
            return segmentCache[1] == null ? ReadSegment(1, 42, 10) : segmentCache[1];
        }
        
        public static string GetTextSegment2() {
            return segmentCache[2] == null ? ReadSegment(2, 52, 1) : segmentCache[2];
        }
        
        public static string GetTextSegment3() {
            return segmentCache[3] == null ? ReadSegment(3, 53, 4) : segmentCache[3];
        }
        
        public static string GetTextSegment4() {
            return segmentCache[4] == null ? ReadSegment(4, 57, 12) : segmentCache[4];
        }
        
        public static string GetTextSegment5() {
            return segmentCache[5] == null ? ReadSegment(5, 69, 14) : segmentCache[5];
        }
        
        public static string GetTextSegment6() {
            return segmentCache[6] == null ? ReadSegment(6, 83, 4) : segmentCache[6];
        }
        
        public static string GetTextSegment7() {
            return segmentCache[7] == null ? ReadSegment(7, 87, 5) : segmentCache[7];
        }
        
        public static string GetTextSegment8() {
            // A length of 0 produces an empty string. That string is non-null, so later calls are
            // served from the cache.
            return segmentCache[8] == null ? ReadSegment(8, 92, 0) : segmentCache[8];
        }
        
        public static string GetTextSegment9() {
            return segmentCache[9] == null ? ReadSegment(9, 92, 2) : segmentCache[9];
        }
        
        public static string GetTextSegment10() {
            return segmentCache[10] == null ? ReadSegment(10, 94, 28) : segmentCache[10];
        }
        
        public static string GetTextSegment11() {
            // This last segment covers bytes 122 to 147, so every segment ends by byte offset 148.
            return segmentCache[11] == null ? ReadSegment(11, 122, 26) : segmentCache[11];
        }
    }
}
