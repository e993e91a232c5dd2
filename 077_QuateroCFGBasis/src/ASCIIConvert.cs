/*
 * Turns a string into one byte per character by looking each character up in a fixed switch table
 * and writing the matching single-byte code. Printable ASCII characters from space through tilde
 * keep their own code. Latin-1 letters and symbols from 161 to 255 keep their code point.
 * Typographic characters in the 128–159 block follow the Windows-1252 layout. Anything the table
 * does not list is left as zero, so the output always has exactly as many bytes as the input has
 * UTF-16 code units. There is no shared state, and the single static method can be called from
 * anywhere in any order.
 */
namespace Quatero.CFG.Basis
{
    /// <summary>
    /// Has no fields, and its only member is static, so callers reach it through the class name
    /// rather than through an instance.
    /// </summary>
    public class ASCIIConvert 
    
    {
       
        /// <summary>
        /// Returns a new array the same length as strCode, where byte i is the table code for
        /// strCode[i]. For example "Hé€" becomes 72, 233, 128, and "A\tB" becomes 65, 0, 66 because
        /// tab has no case. An empty string yields an empty array, while a null string throws
        /// NullReferenceException at the Length access before any work is done.
        /// </summary>
        public static byte[] ASC(string strCode) 
        
        {
            // Sized from Length, which counts UTF-16 code units rather than visible characters, so
            // a character outside the Basic Multilingual Plane takes two slots and, matching no
            // case, gives two zero bytes. New byte arrays start zeroed, which is what makes
            // unmatched characters come out as 0.
            byte[] bytCode = new byte[strCode.Length];

            // Copies the characters into an array so the loop indexes chr and bytCode with the
            // same i; chr.Length equals bytCode.Length, which keeps every write in range.
            char[] chr = strCode.ToCharArray();

            // There is no default branch: a character that matches no case skips every assignment,
            // so its slot keeps the zero from allocation and the loop moves on without error.
            // Control characters such as newline and carriage return fall here, as do the no-break
            // space and the soft hyphen, which the Latin-1 run leaves out.
            for (int i = 0; i < chr.Length; i++)
                switch (chr[i])
                {
                    // From space up to tilde each case writes the character's own ASCII code, so
                    // for this range the result equals (byte)chr[i]; for example '0' gives 48 and
                    // '~' gives 126.
                    case ' ': bytCode[i] = 32; break;
                    case '!': bytCode[i] = 33; break;
                    case '"': bytCode[i] = 34; break;
                    case '#': bytCode[i] = 35; break;
                    case '$': bytCode[i] = 36; break;
                    case '%': bytCode[i] = 37; break;
                    case '&': bytCode[i] = 38; break;
                    case '\'': bytCode[i] = 39; break;
                    case '(': bytCode[i] = 40; break;
                    case ')': bytCode[i] = 41; break;
                    case '*': bytCode[i] = 42; break;
                    case '+': bytCode[i] = 43; break;
                    case ',': bytCode[i] = 44; break;
                    case '-': bytCode[i] = 45; break;
                    case '.': bytCode[i] = 46; break;
                    case '/': bytCode[i] = 47; break;
                    case '0': bytCode[i] = 48; break;
                    case '1': bytCode[i] = 49; break;
                    case '2': bytCode[i] = 50; break;
                    case '3': bytCode[i] = 51; break;
                    case '4': bytCode[i] = 52; break;
                    case '5': bytCode[i] = 53; break;
                    case '6': bytCode[i] = 54; break;
                    case '7': bytCode[i] = 55; break;
                    case '8': bytCode[i] = 56; break;
                    case '9': bytCode[i] = 57; break;
                    case ':': bytCode[i] = 58; break;
                    case ';': bytCode[i] = 59; break;
                    case '<': bytCode[i] = 60; break;
                    case '=': bytCode[i] = 61; break;
                    case '>': bytCode[i] = 62; break;
                    case '?': bytCode[i] = 63; break;
                    case '@': bytCode[i] = 64; break;
                    // Capitals run 65 to 90 and the lowercase letters further down run 97 to 122,
                    // exactly 32 apart, so case is preserved in the output bytes.
                    case 'A': bytCode[i] = 65; break;
                    case 'B': bytCode[i] = 66; break;
                    case 'C': bytCode[i] = 67; break;
                    case 'D': bytCode[i] = 68; break;
                    case 'E': bytCode[i] = 69; break;
                    case 'F': bytCode[i] = 70; break;
                    case 'G': bytCode[i] = 71; break;
                    case 'H': bytCode[i] = 72; break;
                    case 'I': bytCode[i] = 73; break;
                    case 'J': bytCode[i] = 74; break;
                    case 'K': bytCode[i] = 75; break;
                    case 'L': bytCode[i] = 76; break;
                    case 'M': bytCode[i] = 77; break;
                    case 'N': bytCode[i] = 78; break;
                    case 'O': bytCode[i] = 79; break;
                    case 'P': bytCode[i] = 80; break;
                    case 'Q': bytCode[i] = 81; break;
                    case 'R': bytCode[i] = 82; break;
                    case 'S': bytCode[i] = 83; break;
                    case 'T': bytCode[i] = 84; break;
                    case 'U': bytCode[i] = 85; break;
                    case 'V': bytCode[i] = 86; break;
                    case 'W': bytCode[i] = 87; break;
                    case 'X': bytCode[i] = 88; break;
                    case 'Y': bytCode[i] = 89; break;
                    case 'Z': bytCode[i] = 90; break;
                    case '[': bytCode[i] = 91; break;
                    case '\\': bytCode[i] = 92; break;
                    case ']': bytCode[i] = 93; break;
                    case '^': bytCode[i] = 94; break;
                    case '_': bytCode[i] = 95; break;
                    case '`': bytCode[i] = 96; break;
                    case 'a': bytCode[i] = 97; break;
                    case 'b': bytCode[i] = 98; break;
                    case 'c': bytCode[i] = 99; break;
                    case 'd': bytCode[i] = 100; break;
                    case 'e': bytCode[i] = 101; break;
                    case 'f': bytCode[i] = 102; break;
                    case 'g': bytCode[i] = 103; break;
                    case 'h': bytCode[i] = 104; break;
                    case 'i': bytCode[i] = 105; break;
                    case 'j': bytCode[i] = 106; break;
                    case 'k': bytCode[i] = 107; break;
                    case 'l': bytCode[i] = 108; break;
                    case 'm': bytCode[i] = 109; break;
                    case 'n': bytCode[i] = 110; break;
                    case 'o': bytCode[i] = 111; break;
                    case 'p': bytCode[i] = 112; break;
                    case 'q': bytCode[i] = 113; break;
                    case 'r': bytCode[i] = 114; break;
                    case 's': bytCode[i] = 115; break;
                    case 't': bytCode[i] = 116; break;
                    case 'u': bytCode[i] = 117; break;
                    case 'v': bytCode[i] = 118; break;
                    case 'w': bytCode[i] = 119; break;
                    case 'x': bytCode[i] = 120; break;
                    case 'y': bytCode[i] = 121; break;
                    case 'z': bytCode[i] = 122; break;
                    case '{': bytCode[i] = 123; break;
                    case '|': bytCode[i] = 124; break;
                    case '}': bytCode[i] = 125; break;
                    case '~': bytCode[i] = 126; break;
                    case 'ŷ': bytCode[i] = 127; break;
                    // From here to 159 the cases place Unicode typographic symbols at their
                    // Windows-1252 positions rather than at their code points. For example, the
                    // euro sign U+20AC becomes 128 and the em dash U+2014 becomes 151. Positions
                    // 129, 141, 143, 144 and 157 have no case, so no input character produces
                    // those bytes.
                    case '€': bytCode[i] = 128; break;
                    case '‚': bytCode[i] = 130; break;
                    case 'ƒ': bytCode[i] = 131; break;
                    case '„': bytCode[i] = 132; break;
                    case '…': bytCode[i] = 133; break;
                    case '†': bytCode[i] = 134; break;
                    case '‡': bytCode[i] = 135; break;
                    case 'ˆ': bytCode[i] = 136; break;
                    case '‰': bytCode[i] = 137; break;
                    case 'Š': bytCode[i] = 138; break;
                    case '‹': bytCode[i] = 139; break;
                    case 'Œ': bytCode[i] = 140; break;
                    case 'Ž': bytCode[i] = 142; break;
                    case '‘': bytCode[i] = 145; break;
                    case '’': bytCode[i] = 146; break;
                    case '“': bytCode[i] = 147; break;
                    case '”': bytCode[i] = 148; break;
                    case '•': bytCode[i] = 149; break;
                    case '–': bytCode[i] = 150; break;
                    case '—': bytCode[i] = 151; break;
                    case '˜': bytCode[i] = 152; break;
                    case '™': bytCode[i] = 153; break;
                    case 'š': bytCode[i] = 154; break;
                    case '›': bytCode[i] = 155; break;
                    case 'œ': bytCode[i] = 156; break;
                    case 'ž': bytCode[i] = 158; break;
                    case 'Ÿ': bytCode[i] = 159; break;
                    // From the inverted exclamation mark onward the byte equals the character's
                    // Latin-1 code point, so '¡' U+00A1 gives 161 and '©' U+00A9 gives 169. The
                    // run skips 160 and 173, so those two characters fall through to zero.
                    case '¡': bytCode[i] = 161; break;
                    case '¢': bytCode[i] = 162; break;
                    case '£': bytCode[i] = 163; break;
                    case '¤': bytCode[i] = 164; break;
                    case '¥': bytCode[i] = 165; break;
                    case '¦': bytCode[i] = 166; break;
                    case '§': bytCode[i] = 167; break;
                    case '¨': bytCode[i] = 168; break;
                    case '©': bytCode[i] = 169; break;
                    case 'ª': bytCode[i] = 170; break;
                    case '«': bytCode[i] = 171; break;
                    case '¬': bytCode[i] = 172; break;
                    case '®': bytCode[i] = 174; break;
                    case '¯': bytCode[i] = 175; break;
                    case '°': bytCode[i] = 176; break;
                    case '±': bytCode[i] = 177; break;
                    case '²': bytCode[i] = 178; break;
                    case '³': bytCode[i] = 179; break;
                    case '´': bytCode[i] = 180; break;
                    case 'µ': bytCode[i] = 181; break;
                    case '¶': bytCode[i] = 182; break;
                    case '·': bytCode[i] = 183; break;
                    case '¸': bytCode[i] = 184; break;
                    case '¹': bytCode[i] = 185; break;
                    case 'º': bytCode[i] = 186; break;
                    case '»': bytCode[i] = 187; break;
                    case '¼': bytCode[i] = 188; break;
                    case '½': bytCode[i] = 189; break;
                    case '¾': bytCode[i] = 190; break;
                    case '¿': bytCode[i] = 191; break;
                    // Accented capitals and then lowercase letters continue the same one-to-one
                    // run up to 'ÿ' at 255. That is the largest value a byte can hold, so every
                    // constant in the table fits without conversion.
                    case 'À': bytCode[i] = 192; break;
                    case 'Á': bytCode[i] = 193; break;
                    case 'Â': bytCode[i] = 194; break;
                    case 'Ã': bytCode[i] = 195; break;
                    case 'Ä': bytCode[i] = 196; break;
                    case 'Å': bytCode[i] = 197; break;
                    case 'Æ': bytCode[i] = 198; break;
                    case 'Ç': bytCode[i] = 199; break;
                    case 'È': bytCode[i] = 200; break;
                    case 'É': bytCode[i] = 201; break;
                    case 'Ê': bytCode[i] = 202; break;
                    case 'Ë': bytCode[i] = 203; break;
                    case 'Ì': bytCode[i] = 204; break;
                    case 'Í': bytCode[i] = 205; break;
                    case 'Î': bytCode[i] = 206; break;
                    case 'Ï': bytCode[i] = 207; break;
                    case 'Ð': bytCode[i] = 208; break;
                    case 'Ñ': bytCode[i] = 209; break;
                    case 'Ò': bytCode[i] = 210; break;
                    case 'Ó': bytCode[i] = 211; break;
                    case 'Ô': bytCode[i] = 212; break;
                    case 'Õ': bytCode[i] = 213; break;
                    case 'Ö': bytCode[i] = 214; break;
                    case '×': bytCode[i] = 215; break;
                    case 'Ø': bytCode[i] = 216; break;
                    case 'Ù': bytCode[i] = 217; break;
                    case 'Ú': bytCode[i] = 218; break;
                    case 'Û': bytCode[i] = 219; break;
                    case 'Ü': bytCode[i] = 220; break;
                    case 'Ý': bytCode[i] = 221; break;
                    case 'Þ': bytCode[i] = 222; break;
                    case 'ß': bytCode[i] = 223; break;
                    case 'à': bytCode[i] = 224; break;
                    case 'á': bytCode[i] = 225; break;
                    case 'â': bytCode[i] = 226; break;
                    case 'ã': bytCode[i] = 227; break;
                    case 'ä': bytCode[i] = 228; break;
                    case 'å': bytCode[i] = 229; break;
                    case 'æ': bytCode[i] = 230; break;
                    case 'ç': bytCode[i] = 231; break;
                    case 'è': bytCode[i] = 232; break;
                    case 'é': bytCode[i] = 233; break;
                    case 'ê': bytCode[i] = 234; break;
                    case 'ë': bytCode[i] = 235; break;
                    case 'ì': bytCode[i] = 236; break;
                    case 'í': bytCode[i] = 237; break;
                    case 'î': bytCode[i] = 238; break;
                    case 'ï': bytCode[i] = 239; break;
                    case 'ð': bytCode[i] = 240; break;
                    case 'ñ': bytCode[i] = 241; break;
                    case 'ò': bytCode[i] = 242; break;
                    case 'ó': bytCode[i] = 243; break;
                    case 'ô': bytCode[i] = 244; break;
                    case 'õ': bytCode[i] = 245; break;
                    case 'ö': bytCode[i] = 246; break;
                    case '÷': bytCode[i] = 247; break;
                    case 'ø': bytCode[i] = 248; break;
                    case 'ù': bytCode[i] = 249; break;
                    case 'ú': bytCode[i] = 250; break;
                    case 'û': bytCode[i] = 251; break;
                    case 'ü': bytCode[i] = 252; break;
                    case 'ý': bytCode[i] = 253; break;
                    case 'þ': bytCode[i] = 254; break;
                    case 'ÿ': bytCode[i] = 255; break;
                }

            // The caller gets the freshly allocated array, and the method keeps no reference to
            // it. Because unlisted characters and a real NUL both become 0, a zero byte in the
            // result cannot be traced back to a single input character.
            return bytCode;
        }

    }
}
