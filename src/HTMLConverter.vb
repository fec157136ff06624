' Provides stateless, all-Shared conversions between plain text and HTML. The class encodes and
' decodes entities through fixed tables, strips markup down to plain text, and wraps text or
' string arrays in paragraph and table markup. It also pulls link host names out of a page, builds
' a timestamp string, and writes text as random decimal or hex character references, with a
' matching decoder. HTMLEncode feeds Text2Html and both Table2Html overloads. HTMLDecode and
' DecodeSecureHtml open Html2Text, and DecodeSecureHtml also serves GetHtmlLinks. There are no
' fields, so no call depends on an earlier one and nothing is shared between calls.
Imports System.Text

Imports System.Text.RegularExpressions
Imports System.Web


''' <summary>
''' Every member is Shared and works only on its arguments, so the class is used without creating an
''' instance.
''' </summary>
Public Class HTMLConverter


    ' *********************************************************************************************************************************
    ' ***** Conversions
    ' *********************************************************************************************************************************


    ''' <summary>
    ''' Funktion zur Umwandlung von Zeichen in HTML-Entities.
    ''' Konvertiert Texte in die gültigen HTML-Content-Zeichen
    ''' </summary>
    ''' <param name="nVersion">HTML Version: 32=3.2, 39 = 3.2 + extended Chars, 40=4.0 (default)</param>
    Public Shared Function HTMLEncode(ByVal sData As String, Optional ByVal bNetHtmlEncode As Boolean = False, Optional ByVal nVersion As Integer = 40) As String

        ' The thresholds give three levels. At 31 or below only the four basic characters are
        ' escaped. From 32 to 39 the Latin-1 block and plain spaces are added. At 40 or above the
        ' Greek, math, arrow and punctuation block is added too.
        Dim sBuilder As StringBuilder

        ' With the flag set, the framework encoder does all the work and nVersion is ignored; the
        ' tables below are not used at all.
        If bNetHtmlEncode = True Then
            Return HttpUtility.HtmlEncode(sData)
        End If

        ' All replacements run in place on one builder, each over the whole text, so the order of
        ' the Replace calls decides which text a later call can still see.
        sBuilder = New StringBuilder(sData)

        ' "&" must be escaped first, or the "&" of every entity written by the later steps
        ' would be escaped again; "<" would then end up as "&amp;lt;". Every replacement text
        ' below is plain ASCII, so no later step can match what an earlier one produced.
        sBuilder.Replace("&", "&amp;")
        sBuilder.Replace(ControlChars.Quote, "&quot;") 'Anführungszeichen
        sBuilder.Replace(">", "&gt;")
        sBuilder.Replace("<", "&lt;")


        ' For example, with nVersion 32 "é" becomes "&eacute;" but "α" is left as it is, because
        ' that character only appears in the block for versions above 39.
        If nVersion > 31 Then 'Html 3.2
            ' Every plain space becomes "&nbsp;" for any version above 31, so "a b" gives
            ' "a&nbsp;b". HTMLDecode turns "&nbsp;" back into a plain space.
            sBuilder.Replace(Convert.ToChar(32), "&nbsp;")
            sBuilder.Replace("¡", "&iexcl;")
            sBuilder.Replace("¢", "&cent;")
            sBuilder.Replace("£", "&pound;")
            sBuilder.Replace("¤", "&curren;")
            sBuilder.Replace("¥", "&yen;")
            sBuilder.Replace("¦", "&brvbar;")
            sBuilder.Replace("§", "&sect;")
            sBuilder.Replace("¨", "&uml;")
            sBuilder.Replace("©", "&copy;")
            sBuilder.Replace("ª", "&ordf;")
            sBuilder.Replace("«", "&laquo;")
            sBuilder.Replace("¬", "&not;")
            ' The character searched for here is the invisible soft hyphen, which its entity name
            ' &shy; identifies.
            sBuilder.Replace("­", "&shy;")
            sBuilder.Replace("®", "&reg;")
            sBuilder.Replace("¯", "&macr;")
            sBuilder.Replace("°", "&deg;")
            sBuilder.Replace("²", "&sup2;")
            sBuilder.Replace("±", "&plusmn;")
            sBuilder.Replace("³", "&sup3;")
            sBuilder.Replace("´", "&acute;")
            sBuilder.Replace("µ", "&micro;")
            sBuilder.Replace("¶", "&para;")
            sBuilder.Replace("·", "&middot;")
            sBuilder.Replace("¸", "&cedil;")
            sBuilder.Replace("¹", "&sup1;")
            sBuilder.Replace("º", "&ordm;")
            sBuilder.Replace("»", "&raquo;")
            sBuilder.Replace("¼", "&frac14;")
            sBuilder.Replace("½", "&frac12;")
            sBuilder.Replace("¾", "&frac34;")
            sBuilder.Replace("¿", "&iquest;")
            sBuilder.Replace("À", "&Agrave;")
            sBuilder.Replace("Á", "&Aacute;")
            sBuilder.Replace("Â", "&Acirc;")
            sBuilder.Replace("Ã", "&Atilde;")
            sBuilder.Replace("Ä", "&Auml;")
            sBuilder.Replace("Å", "&Aring;")
            sBuilder.Replace("Æ", "&AElig;")
            sBuilder.Replace("Ç", "&Ccedil;")
            sBuilder.Replace("È", "&Egrave;")
            sBuilder.Replace("É", "&Eacute;")
            sBuilder.Replace("Ê", "&Ecirc;")
            sBuilder.Replace("Ë", "&Euml;")
            sBuilder.Replace("Ì", "&Igrave;")
            sBuilder.Replace("Í", "&Iacute;")
            sBuilder.Replace("Î", "&Icirc;")
            sBuilder.Replace("Ï", "&Iuml;")
            sBuilder.Replace("Ð", "&ETH;")
            sBuilder.Replace("Ñ", "&Ntilde;")
            sBuilder.Replace("Ò", "&Ograve;")
            sBuilder.Replace("Ó", "&Oacute;")
            sBuilder.Replace("Ô", "&Ocirc;")
            sBuilder.Replace("Õ", "&Otilde;")
            sBuilder.Replace("Ö", "&Ouml;")
            sBuilder.Replace("×", "&times;")
            sBuilder.Replace("Ø", "&Oslash;")
            sBuilder.Replace("Ù", "&Ugrave;")
            sBuilder.Replace("Ú", "&Uacute;")
            sBuilder.Replace("Û", "&Ucirc;")
            sBuilder.Replace("Ü", "&Uuml;")
            sBuilder.Replace("Ý", "&Yacute;")
            sBuilder.Replace("Þ", "&THORN;")
            sBuilder.Replace("ß", "&szlig;")
            sBuilder.Replace("à", "&agrave;")
            sBuilder.Replace("á", "&aacute;")
            sBuilder.Replace("â", "&acirc;")
            sBuilder.Replace("ã", "&atilde;")
            sBuilder.Replace("ä", "&auml;")
            sBuilder.Replace("å", "&aring;")
            sBuilder.Replace("æ", "&aelig;")
            sBuilder.Replace("ç", "&ccedil;")
            sBuilder.Replace("è", "&egrave;")
            sBuilder.Replace("é", "&eacute;")
            sBuilder.Replace("ê", "&ecirc;")
            sBuilder.Replace("ë", "&euml;")
            sBuilder.Replace("ì", "&igrave;")
            sBuilder.Replace("í", "&iacute;")
            sBuilder.Replace("î", "&icirc;")
            sBuilder.Replace("ï", "&iuml;")
            sBuilder.Replace("ð", "&eth;")
            sBuilder.Replace("ñ", "&ntilde;")
            sBuilder.Replace("ò", "&ograve;")
            sBuilder.Replace("ó", "&oacute;")
            sBuilder.Replace("ô", "&ocirc;")
            sBuilder.Replace("õ", "&otilde;")
            sBuilder.Replace("ö", "&ouml;")
            sBuilder.Replace("÷", "&divide;")
            sBuilder.Replace("ø", "&oslash;")
            sBuilder.Replace("ù", "&ugrave;")
            sBuilder.Replace("ú", "&uacute;")
            sBuilder.Replace("û", "&ucirc;")
            sBuilder.Replace("ü", "&uuml;")
            sBuilder.Replace("ý", "&yacute;")
            sBuilder.Replace("þ", "&thorn;")
            sBuilder.Replace("ÿ", "&yuml;")

        End If

        ' The default nVersion of 40 passes this test and the one above, so a default call runs
        ' both tables; for example "α" becomes "&alpha;" and "é" becomes "&eacute;".
        If nVersion > 39 Then 'Html 4.0
            sBuilder.Replace("Α", "&Alpha;")
            sBuilder.Replace("α", "&alpha;")
            sBuilder.Replace("Β", "&Beta;")
            sBuilder.Replace("β", "&beta;")
            sBuilder.Replace("Γ", "&Gamma;")
            sBuilder.Replace("γ", "&gamma;")
            sBuilder.Replace("Δ", "&Delta;")
            sBuilder.Replace("δ", "&delta;")
            sBuilder.Replace("Ε", "&Epsilon;")
            sBuilder.Replace("ε", "&epsilon;")
            sBuilder.Replace("Ζ", "&Zeta;")
            sBuilder.Replace("ζ", "&zeta;")
            sBuilder.Replace("Η", "&Eta;")
            sBuilder.Replace("η", "&eta;")
            sBuilder.Replace("Θ", "&Theta;")
            sBuilder.Replace("θ", "&theta;")
            sBuilder.Replace("Ι", "&Iota;")
            sBuilder.Replace("ι", "&iota;")
            sBuilder.Replace("Κ", "&Kappa;")
            sBuilder.Replace("κ", "&kappa;")
            sBuilder.Replace("Λ", "&Lambda;")
            sBuilder.Replace("λ", "&lambda;")
            sBuilder.Replace("Μ", "&Mu;")
            sBuilder.Replace("μ", "&mu;")
            sBuilder.Replace("Ν", "&Nu;")
            sBuilder.Replace("ν", "&nu;")
            sBuilder.Replace("Ξ", "&Xi;")
            sBuilder.Replace("ξ", "&xi;")
            sBuilder.Replace("Ο", "&Omicron;")
            sBuilder.Replace("ο", "&omicron;")
            sBuilder.Replace("Π", "&Pi;")
            sBuilder.Replace("π", "&pi;")
            sBuilder.Replace("Ρ", "&Rho;")
            sBuilder.Replace("ρ", "&rho;")
            sBuilder.Replace("Σ", "&Sigma;")
            sBuilder.Replace("ς", "&sigmaf;")
            sBuilder.Replace("σ", "&sigma;")
            sBuilder.Replace("Τ", "&Tau;")
            sBuilder.Replace("τ", "&tau;")
            sBuilder.Replace("Υ", "&Upsilon;")
            sBuilder.Replace("υ", "&upsilon;")
            sBuilder.Replace("Φ", "&Phi;")
            sBuilder.Replace("φ", "&phi;")
            sBuilder.Replace("Χ", "&Chi;")
            sBuilder.Replace("χ", "&chi;")
            sBuilder.Replace("Ψ", "&Psi;")
            sBuilder.Replace("ψ", "&psi;")
            sBuilder.Replace("Ω", "&Omega;")
            sBuilder.Replace("ω", "&omega;")
            sBuilder.Replace("ϑ", "&thetasym;")
            sBuilder.Replace("ϒ", "&upsih;")
            sBuilder.Replace("ϖ", "&piv;")
            sBuilder.Replace("∀", "&forall;")
            sBuilder.Replace("∂", "&part;")
            sBuilder.Replace("∃", "&exist;")
            sBuilder.Replace("∅", "&empty;")
            sBuilder.Replace("∇", "&nabla;")
            sBuilder.Replace("∈", "&isin;")
            sBuilder.Replace("∉", "&notin;")
            sBuilder.Replace("∋", "&ni;")
            sBuilder.Replace("∏", "&prod;")
            sBuilder.Replace("∑", "&sum;")
            sBuilder.Replace("−", "&minus;")
            sBuilder.Replace("∗", "&lowast;")
            sBuilder.Replace("√", "&radic;")
            sBuilder.Replace("∝", "&prop;")
            sBuilder.Replace("∞", "&infin;")
            sBuilder.Replace("∠", "&ang;")
            sBuilder.Replace("∧", "&and;")
            sBuilder.Replace("∨", "&or;")
            sBuilder.Replace("∩", "&cap;")
            sBuilder.Replace("∪", "&cup;")
            sBuilder.Replace("∫", "&int;")
            sBuilder.Replace("∴", "&there4;")
            sBuilder.Replace("∼", "&sim;")
            sBuilder.Replace("≅", "&cong;")
            sBuilder.Replace("≈", "&asymp;")
            sBuilder.Replace("≠", "&ne;")
            sBuilder.Replace("≡", "&equiv;")
            sBuilder.Replace("≤", "&le;")
            sBuilder.Replace("≥", "&ge;")
            sBuilder.Replace("⊂", "&sub;")
            sBuilder.Replace("⊃", "&sup;")
            sBuilder.Replace("⊄", "&nsub;")
            sBuilder.Replace("⊆", "&sube;")
            sBuilder.Replace("⊇", "&supe;")
            sBuilder.Replace("⊕", "&oplus;")
            sBuilder.Replace("⊗", "&otimes;")
            sBuilder.Replace("⊥", "&perp;")
            sBuilder.Replace("⋅", "&sdot;")
            sBuilder.Replace("◊", "&loz;")
            sBuilder.Replace("⌈", "&lceil;")
            sBuilder.Replace("⌉", "&rceil;")
            sBuilder.Replace("⌊", "&lfloor;")
            sBuilder.Replace("⌋", "&rfloor;")
            sBuilder.Replace("〈", "&lang;")
            sBuilder.Replace("〉 ", "&rang;")
            sBuilder.Replace("←", "&larr;")
            sBuilder.Replace("↑", "&uarr;")
            sBuilder.Replace("→", "&rarr;")
            sBuilder.Replace("↓", "&darr;")
            sBuilder.Replace("↔", "&harr;")
            sBuilder.Replace("↵", "&crarr;")
            sBuilder.Replace("⇐", "&lArr;")
            sBuilder.Replace("⇑", "&uArr;")
            sBuilder.Replace("⇒", "&rArr;")
            sBuilder.Replace("⇓", "&dArr;")
            sBuilder.Replace("⇔", "&hArr;")
            sBuilder.Replace("•", "&bull;")
            sBuilder.Replace("′", "&prime;")
            sBuilder.Replace("″", "&Prime;")
            sBuilder.Replace("‾", "&oline;")
            sBuilder.Replace("⁄", "&frasl;")
            sBuilder.Replace("℘", "&weierp;")
            sBuilder.Replace("ℑ", "&image;")
            sBuilder.Replace("ℜ", "&real;")
            sBuilder.Replace("™", "&trade;")
            sBuilder.Replace("€", "&euro;")
            sBuilder.Replace("ℵ", "&alefsym;")
            sBuilder.Replace("♠", "&spades;")
            sBuilder.Replace("♣", "&clubs;")
            sBuilder.Replace("♥", "&hearts;")
            sBuilder.Replace("♦", "&diams;")
            sBuilder.Replace("Œ", "&OElig;")
            sBuilder.Replace("œ", "&oelig;")
            sBuilder.Replace("Š", "&Scaron;")
            sBuilder.Replace("š", "&scaron;")
            sBuilder.Replace("Ÿ", "&Yuml;")
            sBuilder.Replace("ƒ", "&fnof;")
            ' These numeric arguments are decimal UTF-16 code units: 8194 is U+2002, 8195 is
            ' U+2003, 8201 is U+2009, and 8204 to 8206 are U+200C to U+200E, matching the entity
            ' written next to each.
            sBuilder.Replace(Convert.ToChar(8194), "&ensp;")
            sBuilder.Replace(Convert.ToChar(8195), "&emsp;")
            sBuilder.Replace(Convert.ToChar(8201), "&thinsp;")
            sBuilder.Replace(Convert.ToChar(8204), "&zwnj;")
            sBuilder.Replace(Convert.ToChar(8205), "&zwj;")
            sBuilder.Replace(Convert.ToChar(8206), "&lrm;")
            sBuilder.Replace("–", "&ndash;")
            sBuilder.Replace("—", "&mdash;")
            sBuilder.Replace("'", "&lsquo;")
            sBuilder.Replace("'", "&rsquo;")
            sBuilder.Replace("‚", "&sbquo;")
            ' 8220 and 8221 are U+201C and U+201D, the left and right double curly quotes, written
            ' as numbers like the spaces and joiners above.
            sBuilder.Replace(Convert.ToChar(8220), "&ldquo;")
            sBuilder.Replace(Convert.ToChar(8221), "&rdquo;")
            sBuilder.Replace("„", "&bdquo;")
            sBuilder.Replace("†", "&dagger;")
            sBuilder.Replace("‡", "&Dagger;")
            sBuilder.Replace("…", "&hellip;")
            sBuilder.Replace("‰", "&permil;")
            sBuilder.Replace("‹", "&lsaquo;")
            sBuilder.Replace("›", "&rsaquo;")
            sBuilder.Replace("ˆ", "&circ;")
            sBuilder.Replace("˜", "&tilde;")

        End If


        ' Characters that no table lists, such as most of the wider Unicode range, come through
        ' unchanged.
        Return sBuilder.ToString()
    End Function
    ''' <summary>
    ''' This is the reverse of HTMLEncode with the same flag and version levels. It is a literal,
    ''' case-sensitive text replacement, so "&amp;Auml;" and "&amp;auml;" give different letters.
    ''' Numeric references such as "&amp;#233;" and names not in the tables stay as they are unless
    ''' the framework decoder is chosen.
    ''' </summary>
    Public Shared Function HTMLDecode(ByVal sData As String, Optional ByVal bNetHtmlDecode As Boolean = False, Optional ByVal nVersion As Integer = 40) As String

        Dim sBuilder As StringBuilder

        ' The framework decoder also handles numeric references and every named entity it knows,
        ' not just the ones listed below.
        If bNetHtmlDecode = True Then
            Return HttpUtility.HtmlDecode(sData)
        End If

        sBuilder = New StringBuilder(sData)

        ' The four basic entities are always decoded, whatever nVersion is.
        sBuilder.Replace("&quot;", ControlChars.Quote) 'Anführungszeichen
        sBuilder.Replace("&amp;", "&")
        sBuilder.Replace("&gt;", ">")
        sBuilder.Replace("&lt;", "<")


        ' "&nbsp;" becomes an ordinary space here, not a non-breaking one.
        If nVersion > 31 Then  'Html 3.2
            sBuilder.Replace("&nbsp;", Convert.ToChar(32))
            sBuilder.Replace("&iexcl;", "¡")
            sBuilder.Replace("&cent;", "¢")
            sBuilder.Replace("&pound;", "£")
            sBuilder.Replace("&curren;", "¤")
            sBuilder.Replace("&yen;", "¥")
            sBuilder.Replace("&brvbar;", "¦")
            sBuilder.Replace("&sect;", "§")
            sBuilder.Replace("&uml;", "¨")
            sBuilder.Replace("&copy;", "©")
            sBuilder.Replace("&ordf;", "ª")
            sBuilder.Replace("&laquo;", "«")
            sBuilder.Replace("&not;", "¬")
            sBuilder.Replace("&shy;", "­")
            sBuilder.Replace("&reg;", "®")
            sBuilder.Replace("&macr;", "¯")
            sBuilder.Replace("&deg;", "°")
            sBuilder.Replace("&sup2;", "²")
            sBuilder.Replace("&plusmn;", "±")
            sBuilder.Replace("&sup3;", "³")
            sBuilder.Replace("&acute;", "´")
            sBuilder.Replace("&micro;", "µ")
            sBuilder.Replace("&para;", "¶")
            sBuilder.Replace("&middot;", "·")
            sBuilder.Replace("&cedil;", "¸")
            sBuilder.Replace("&sup1;", "¹")
            sBuilder.Replace("&ordm;", "º")
            sBuilder.Replace("&raquo;", "»")
            sBuilder.Replace("&frac14;", "¼")
            sBuilder.Replace("&frac12;", "½")
            sBuilder.Replace("&frac34;", "¾")
            sBuilder.Replace("&iquest;", "¿")
            sBuilder.Replace("&Agrave;", "À")
            sBuilder.Replace("&Aacute;", "Á")
            sBuilder.Replace("&Acirc;", "Â")
            sBuilder.Replace("&Atilde;", "Ã")
            sBuilder.Replace("&Auml;", "Ä")
            sBuilder.Replace("&Aring;", "Å")
            sBuilder.Replace("&AElig;", "Æ")
            sBuilder.Replace("&Ccedil;", "Ç")
            sBuilder.Replace("&Egrave;", "È")
            sBuilder.Replace("&Eacute;", "É")
            sBuilder.Replace("&Ecirc;", "Ê")
            sBuilder.Replace("&Euml;", "Ë")
            sBuilder.Replace("&Igrave;", "Ì")
            sBuilder.Replace("&Iacute;", "Í")
            sBuilder.Replace("&Icirc;", "Î")
            sBuilder.Replace("&Iuml;", "Ï")
            sBuilder.Replace("&ETH;", "Ð")
            sBuilder.Replace("&Ntilde;", "Ñ")
            sBuilder.Replace("&Ograve;", "Ò")
            sBuilder.Replace("&Oacute;", "Ó")
            sBuilder.Replace("&Ocirc;", "Ô")
            sBuilder.Replace("&Otilde;", "Õ")
            sBuilder.Replace("&Ouml;", "Ö")
            sBuilder.Replace("&times;", "×")
            sBuilder.Replace("&Oslash;", "Ø")
            sBuilder.Replace("&Ugrave;", "Ù")
            sBuilder.Replace("&Uacute;", "Ú")
            sBuilder.Replace("&Ucirc;", "Û")
            sBuilder.Replace("&Uuml;", "Ü")
            sBuilder.Replace("&Yacute;", "Ý")
            sBuilder.Replace("&THORN;", "Þ")
            sBuilder.Replace("&szlig;", "ß")
            sBuilder.Replace("&agrave;", "à")
            sBuilder.Replace("&aacute;", "á")
            sBuilder.Replace("&acirc;", "â")
            sBuilder.Replace("&atilde;", "ã")
            sBuilder.Replace("&auml;", "ä")
            sBuilder.Replace("&aring;", "å")
            sBuilder.Replace("&aelig;", "æ")
            sBuilder.Replace("&ccedil;", "ç")
            sBuilder.Replace("&egrave;", "è")
            sBuilder.Replace("&eacute;", "é")
            sBuilder.Replace("&ecirc;", "ê")
            sBuilder.Replace("&euml;", "ë")
            sBuilder.Replace("&igrave;", "ì")
            sBuilder.Replace("&iacute;", "í")
            sBuilder.Replace("&icirc;", "î")
            sBuilder.Replace("&iuml;", "ï")
            sBuilder.Replace("&eth;", "ð")
            sBuilder.Replace("&ntilde;", "ñ")
            sBuilder.Replace("&ograve;", "ò")
            sBuilder.Replace("&oacute;", "ó")
            sBuilder.Replace("&ocirc;", "ô")
            sBuilder.Replace("&otilde;", "õ")
            sBuilder.Replace("&ouml;", "ö")
            sBuilder.Replace("&divide;", "÷")
            sBuilder.Replace("&oslash;", "ø")
            sBuilder.Replace("&ugrave;", "ù")
            sBuilder.Replace("&uacute;", "ú")
            sBuilder.Replace("&ucirc;", "û")
            sBuilder.Replace("&uuml;", "ü")
            sBuilder.Replace("&yacute;", "ý")
            sBuilder.Replace("&thorn;", "þ")
            sBuilder.Replace("&yuml;", "ÿ")

        End If

        ' The same list as in HTMLEncode in reverse, from entity name to character; the numeric
        ' arguments below are the same UTF-16 code units used there.
        If nVersion > 39 Then  'Html 4.0
            sBuilder.Replace("&Alpha;", "Α")
            sBuilder.Replace("&alpha;", "α")
            sBuilder.Replace("&Beta;", "Β")
            sBuilder.Replace("&beta;", "β")
            sBuilder.Replace("&Gamma;", "Γ")
            sBuilder.Replace("&gamma;", "γ")
            sBuilder.Replace("&Delta;", "Δ")
            sBuilder.Replace("&delta;", "δ")
            sBuilder.Replace("&Epsilon;", "Ε")
            sBuilder.Replace("&epsilon;", "ε")
            sBuilder.Replace("&Zeta;", "Ζ")
            sBuilder.Replace("&zeta;", "ζ")
            sBuilder.Replace("&Eta;", "Η")
            sBuilder.Replace("&eta;", "η")
            sBuilder.Replace("&Theta;", "Θ")
            sBuilder.Replace("&theta;", "θ")
            sBuilder.Replace("&Iota;", "Ι")
            sBuilder.Replace("&iota;", "ι")
            sBuilder.Replace("&Kappa;", "Κ")
            sBuilder.Replace("&kappa;", "κ")
            sBuilder.Replace("&Lambda;", "Λ")
            sBuilder.Replace("&lambda;", "λ")
            sBuilder.Replace("&Mu;", "Μ")
            sBuilder.Replace("&mu;", "μ")
            sBuilder.Replace("&Nu;", "Ν")
            sBuilder.Replace("&nu;", "ν")
            sBuilder.Replace("&Xi;", "Ξ")
            sBuilder.Replace("&xi;", "ξ")
            sBuilder.Replace("&Omicron;", "Ο")
            sBuilder.Replace("&omicron;", "ο")
            sBuilder.Replace("&Pi;", "Π")
            sBuilder.Replace("&pi;", "π")
            sBuilder.Replace("&Rho;", "Ρ")
            sBuilder.Replace("&rho;", "ρ")
            sBuilder.Replace("&Sigma;", "Σ")
            sBuilder.Replace("&sigmaf;", "ς")
            sBuilder.Replace("&sigma;", "σ")
            sBuilder.Replace("&Tau;", "Τ")
            sBuilder.Replace("&tau;", "τ")
            sBuilder.Replace("&Upsilon;", "Υ")
            sBuilder.Replace("&upsilon;", "υ")
            sBuilder.Replace("&Phi;", "Φ")
            sBuilder.Replace("&phi;", "φ")
            sBuilder.Replace("&Chi;", "Χ")
            sBuilder.Replace("&chi;", "χ")
            sBuilder.Replace("&Psi;", "Ψ")
            sBuilder.Replace("&psi;", "ψ")
            sBuilder.Replace("&Omega;", "Ω")
            sBuilder.Replace("&omega;", "ω")
            sBuilder.Replace("&thetasym;", "ϑ")
            sBuilder.Replace("&upsih;", "ϒ")
            sBuilder.Replace("&piv;", "ϖ")
            sBuilder.Replace("&forall;", "∀")
            sBuilder.Replace("&part;", "∂")
            sBuilder.Replace("&exist;", "∃")
            sBuilder.Replace("&empty;", "∅")
            sBuilder.Replace("&nabla;", "∇")
            sBuilder.Replace("&isin;", "∈")
            sBuilder.Replace("&notin;", "∉")
            sBuilder.Replace("&ni;", "∋")
            sBuilder.Replace("&prod;", "∏")
            sBuilder.Replace("&sum;", "∑")
            sBuilder.Replace("&minus;", "−")
            sBuilder.Replace("&lowast;", "∗")
            sBuilder.Replace("&radic;", "√")
            sBuilder.Replace("&prop;", "∝")
            sBuilder.Replace("&infin;", "∞")
            sBuilder.Replace("&ang;", "∠")
            sBuilder.Replace("&and;", "∧")
            sBuilder.Replace("&or;", "∨")
            sBuilder.Replace("&cap;", "∩")
            sBuilder.Replace("&cup;", "∪")
            sBuilder.Replace("&int;", "∫")
            sBuilder.Replace("&there4;", "∴")
            sBuilder.Replace("&sim;", "∼")
            sBuilder.Replace("&cong;", "≅")
            sBuilder.Replace("&asymp;", "≈")
            sBuilder.Replace("&ne;", "≠")
            sBuilder.Replace("&equiv;", "≡")
            sBuilder.Replace("&le;", "≤")
            sBuilder.Replace("&ge;", "≥")
            sBuilder.Replace("&sub;", "⊂")
            sBuilder.Replace("&sup;", "⊃")
            sBuilder.Replace("&nsub;", "⊄")
            sBuilder.Replace("&sube;", "⊆")
            sBuilder.Replace("&supe;", "⊇")
            sBuilder.Replace("&oplus;", "⊕")
            sBuilder.Replace("&otimes;", "⊗")
            sBuilder.Replace("&perp;", "⊥")
            sBuilder.Replace("&sdot;", "⋅")
            sBuilder.Replace("&loz;", "◊")
            sBuilder.Replace("&lceil;", "⌈")
            sBuilder.Replace("&rceil;", "⌉")
            sBuilder.Replace("&lfloor;", "⌊")
            sBuilder.Replace("&rfloor;", "⌋")
            sBuilder.Replace("&lang;", "〈")
            sBuilder.Replace("&rang;", "〉 ")
            sBuilder.Replace("&larr;", "←")
            sBuilder.Replace("&uarr;", "↑")
            sBuilder.Replace("&rarr;", "→")
            sBuilder.Replace("&darr;", "↓")
            sBuilder.Replace("&harr;", "↔")
            sBuilder.Replace("&crarr;", "↵")
            sBuilder.Replace("&lArr;", "⇐")
            sBuilder.Replace("&uArr;", "⇑")
            sBuilder.Replace("&rArr;", "⇒")
            sBuilder.Replace("&dArr;", "⇓")
            sBuilder.Replace("&hArr;", "⇔")
            sBuilder.Replace("&bull;", "•")
            sBuilder.Replace("&prime;", "′")
            sBuilder.Replace("&Prime;", "″")
            sBuilder.Replace("&oline;", "‾")
            sBuilder.Replace("&frasl;", "⁄")
            sBuilder.Replace("&weierp;", "℘")
            sBuilder.Replace("&image;", "ℑ")
            sBuilder.Replace("&real;", "ℜ")
            sBuilder.Replace("&trade;", "™")
            sBuilder.Replace("&euro;", "€")
            sBuilder.Replace("&alefsym;", "ℵ")
            sBuilder.Replace("&spades;", "♠")
            sBuilder.Replace("&clubs;", "♣")
            sBuilder.Replace("&hearts;", "♥")
            sBuilder.Replace("&diams;", "♦")
            sBuilder.Replace("&OElig;", "Œ")
            sBuilder.Replace("&oelig;", "œ")
            sBuilder.Replace("&Scaron;", "Š")
            sBuilder.Replace("&scaron;", "š")
            sBuilder.Replace("&Yuml;", "Ÿ")
            sBuilder.Replace("&fnof;", "ƒ")
            sBuilder.Replace("&ensp;", Convert.ToChar(8194))
            sBuilder.Replace("&emsp;", Convert.ToChar(8195))
            sBuilder.Replace("&thinsp;", Convert.ToChar(8201))
            sBuilder.Replace("&zwnj;", Convert.ToChar(8204))
            sBuilder.Replace("&zwj;", Convert.ToChar(8205))
            sBuilder.Replace("&lrm;", Convert.ToChar(8206))
            sBuilder.Replace("&ndash;", "–")
            sBuilder.Replace("&mdash;", "—")
            sBuilder.Replace("&lsquo;", "'")
            sBuilder.Replace("&rsquo;", "'")
            sBuilder.Replace("&sbquo;", "‚")
            sBuilder.Replace("&ldquo;", Convert.ToChar(8220))
            sBuilder.Replace("&rdquo;", Convert.ToChar(8221))
            sBuilder.Replace("&bdquo;", "„")
            sBuilder.Replace("&dagger;", "†")
            sBuilder.Replace("&Dagger;", "‡")
            sBuilder.Replace("&hellip;", "…")
            sBuilder.Replace("&permil;", "‰")
            sBuilder.Replace("&lsaquo;", "‹")
            sBuilder.Replace("&rsaquo;", "›")
            sBuilder.Replace("&circ;", "ˆ")
            sBuilder.Replace("&tilde;", "˜")

        End If

        ' Text that contains no entities is returned with the same content.
        Return sBuilder.ToString()
    End Function


    ''' <summary>
    ''' Konvertiert einen HTML Text in einen einfachen Text ohne Formatierung
    ''' </summary>
    ''' <param name="sHtml">HTML Text</param>
    Public Shared Function Html2Text(ByVal sHtml As String) As String
        ' The text moves through several stages. Entities are decoded, all line breaks and
        ' repeated spaces are flattened, and head, script and style blocks are cut out. Layout
        ' tags then become the two-character text markers "\r" and "\t", and the remaining tags
        ' and entities are dropped. Finally the runs of markers are tidied and turned into real
        ' newlines and tabs.
        Dim sText As String
        ' Entities are decoded before any tag handling, so escaped markup such as "&lt;b&gt;"
        ' becomes a real tag here and is removed by the tag regexes below.
        sText = HTMLDecode(sHtml)

        'Remove new lines.
        sText = sText.Replace(ControlChars.Cr, "").Replace(ControlChars.Lf, "")
        'Fix for possible `/` leak - heading in <script>, <style> or <head> tags.
        sText = Regex.Replace(sText, "(/)+", "/")
        'Part of //fix for possible `/` leak.
        sText = sText.Replace("\r", " ")

        ' In Visual Basic "\n", "\r" and "\t" are plain two-character text, not escapes. Clearing
        ' any such text that already sits in the input means that only the markers inserted below
        ' become line breaks and tabs at the end.
        sText = sText.Replace("\n", " ")
        ' Any "\t" text already in the input is dropped so that it cannot later be taken for a
        ' cell marker.
        sText = sText.Replace("\t", String.Empty)
        'Replace two or more spaces with single space.
        sText = Regex.Replace(sText, "( )+", " ")
        ' Percent-escapes and numeric references are decoded before tags are looked for, so markup
        ' written as "%3Cb%3E" or "&#60;b&#62;" is also found and removed below.
        sText = DecodeSecureHtml(Regex.Replace(sText, "\r\n", String.Empty))
        'Remove all <head> tag and it's text.
        sText = Regex.Replace(sText, "<( )*head([^>])*>", "<head>", RegexOptions.IgnoreCase)
        ' Opening tags with attributes were reduced to a bare "<head>" on the line above, and
        ' closing tags with inner spaces such as "< / head >" become "</head>" here, so the next
        ' pattern only has to match the two literal forms.
        sText = Regex.Replace(sText, "(<( )*(/)( )*head( )*>)", "</head>", RegexOptions.IgnoreCase)
        ' The ".*" does not cross line breaks because RegexOptions.Singleline is not set; it
        ' reaches across the whole element only because all CR and LF characters were removed
        ' earlier. Being greedy, it removes everything from the first "<head>" to the last
        ' "</head>".
        sText = Regex.Replace(sText, "(<head>).*(</head>)", String.Empty, RegexOptions.IgnoreCase)

        'Remove all <script> tag and it's text.
        sText = Regex.Replace(sText, "<( )*script([^>])*>", "<script>", RegexOptions.IgnoreCase)
        ' As for head, spaced closing tags such as "</ script>" are brought into the one literal
        ' form that the next pattern matches.
        sText = Regex.Replace(sText, "(<( )*(/)( )*script( )*>)", "</script>", RegexOptions.IgnoreCase)
        ' This removes everything from the first "<script>" to the last "</script>", including any
        ' text that lies between two separate script blocks.
        sText = Regex.Replace(sText, "(<script>).*(</script>)", String.Empty, RegexOptions.IgnoreCase)
        'Remove all <style> tag and it's text.
        sText = Regex.Replace(sText, "<( )*style([^>])*>", "<style>", RegexOptions.IgnoreCase)
        sText = Regex.Replace(sText, "(<( )*(/)( )*style( )*>)", "</style>", RegexOptions.IgnoreCase)
        ' This works like the head and script steps: from the first "<style>" to the last
        ' "</style>" the text is removed.
        sText = Regex.Replace(sText, "(<style>).*(</style>)", String.Empty, RegexOptions.IgnoreCase)

        'insert tabs in spaces of <td> tags.
        sText = Regex.Replace(sText, "<( )*td([^>])*>", "\t", RegexOptions.IgnoreCase)
        'insert line breaks in places of <BR> and <LI> tags.
        sText = Regex.Replace(sText, "<( )*br( )*>", "\r", RegexOptions.IgnoreCase)
        ' List items start a new line just as br does; the tag is replaced by the single marker
        ' "\r".
        sText = Regex.Replace(sText, "<( )*li( )*>", "\r", RegexOptions.IgnoreCase)

        'insert line paragraphs (double line breaks) in place if <P>, <DIV> and <TR> tags.
        sText = Regex.Replace(sText, "<( )*div([^>])*>", "\r\r", RegexOptions.IgnoreCase)
        ' Rows and divs, like paragraphs on the next line, get two line markers so that blocks
        ' stand apart; for example "<tr><td>a" becomes "\r\r\ta".
        sText = Regex.Replace(sText, "<( )*tr([^>])*>", "\r\r", RegexOptions.IgnoreCase)
        ' The pattern allows any characters after "p" up to ">", so any tag whose name starts with
        ' p gets a paragraph break here.
        sText = Regex.Replace(sText, "<( )*p([^>])*>", "\r\r", RegexOptions.IgnoreCase)
        'Remove remaining tags like <a>, links, images,
        'comments etc - anything that's enclosed inside < >
        sText = Regex.Replace(sText, "<[^>]*>", String.Empty, RegexOptions.IgnoreCase)

        ' Drops leftover entities such as "&nbsp;"; a plain "&" in the text, as in "Tom &
        ' Jerry", stays.
        sText = Regex.Replace(sText, "&(#?[a-z0-9]{2,6});", String.Empty, RegexOptions.IgnoreCase)
        'making paragraphs?
        sText = sText.Replace("\n", "\r")

        'replace spaces between single line breaks.
        sText = Regex.Replace(sText, "(\\r)( )+(\\r)", "\r\r", RegexOptions.IgnoreCase)

        'replace spaces between single tab sign.
        sText = Regex.Replace(sText, "(\\t)( )+(\\t)", "\t\t", RegexOptions.IgnoreCase)
        ' This and the next step drop spaces that sit between a tab marker and a line marker in
        ' either order, so "\t  \r" becomes "\t\r".
        sText = Regex.Replace(sText, "(\\t)( )+(\\r)", "\t\r", RegexOptions.IgnoreCase)
        sText = Regex.Replace(sText, "(\\r)( )+(\\t)", "\r\t", RegexOptions.IgnoreCase)

        'remove all spaces (and tab signs) between single line breaks.
        sText = Regex.Replace(sText, "(\\r)(\\t)+(\\r)", "\r\r", RegexOptions.IgnoreCase)
        ' After the step above has collapsed "\r\t\t\r" into "\r\r", a line marker that is
        ' followed by several tab markers keeps just one; for example "\r\t\t\t" becomes "\r\t".
        sText = Regex.Replace(sText, "(\\r)(\\t)+", "\r\t", RegexOptions.IgnoreCase)


        'replace more than three single breaks with just two.
        Dim sFind As String = "\r\r\r"
        ' A run of five tab markers is cut down to four, as with the three line markers cut to two
        ' in the line above.
        Dim sReplace As String = "\t\t\t\t\t"
        ' Each of the ten passes makes both search runs one marker longer. Line markers are
        ' searched in runs of 3 to 12, each replaced by two, and tab markers in runs of 5 to 14,
        ' each replaced by four; for example "\r\r\r" gives "\r\r".
        For i As Integer = 0 To 10 - 1
            sText = sText.Replace(sFind, "\r\r")
            sText = sText.Replace(sReplace, "\t\t\t\t")
            sFind = sFind & "\r"
            sReplace = sReplace & "\t"
        Next

        ' Only at this point do the markers turn into real output: "\r" becomes
        ' Environment.NewLine and "\t" becomes a tab character.
        sText = sText.Replace("\r", System.Environment.NewLine)
        sText = sText.Replace("\t", ControlChars.Tab)
        Return sText

    End Function


    ''' <summary>
    ''' The text is encoded with the default settings, so every space becomes "&amp;nbsp;" and line
    ''' breaks stay as they are. For example "a b" gives "&lt;p&gt;", "a&amp;nbsp;b" and
    ''' "&lt;/p&gt;", each on its own line. The ByRef argument is only read, never assigned.
    ''' </summary>
    Public Shared Function Text2Html(ByRef sText As String) As String

        Dim sb As New StringBuilder
        sb.AppendLine("<p>")
        sb.AppendLine(HTMLEncode(sText))
        sb.AppendLine("</p>")
        Return sb.ToString

    End Function

    ''' <summary>
    ''' Each inner array is one row and each of its strings one cell. Row lengths are read one by
    ''' one, so ragged rows produce rows with different numbers of td elements. An empty outer array
    ''' gives just the table tags.
    ''' </summary>
    Public Shared Function Table2Html(ByRef asTable()() As String, ByVal bBorder As Boolean) As String

        Dim sb As New StringBuilder
        Dim sBorder As String
        If bBorder Then
            sBorder = "1"
        Else
            sBorder = "0"
        End If

        ' The flag only chooses the border attribute value, "1" or "0".
        sb.AppendLine("<table border=""" & sBorder & """>")
        For X As Integer = 0 To asTable.Length - 1
            sb.AppendLine("<tr>")
            ' X indexes rows and Y indexes cells within the current row.
            For Y As Integer = 0 To asTable(X).Length - 1
                sb.AppendLine("<td>")
                Dim sCell As String

                sCell = asTable(X)(Y)
                ' An empty or whitespace-only cell gets "&nbsp;", so no td is left empty. A
                ' cell that is Nothing throws NullReferenceException on Trim.
                If sCell.Trim.Length = 0 Then
                    sb.Append("&nbsp;")
                Else
                    sb.Append(HTMLEncode(sCell))
                End If

                sb.AppendLine("</td>")
            Next
            sb.AppendLine("</tr>")
        Next
        sb.AppendLine("</table>")

        Return sb.ToString

    End Function

    ''' <summary>
    ''' This single-row overload wraps all strings in one tr. It has the same cell rules as the
    ''' jagged version: blanks get "&amp;nbsp;", other text is encoded, and a Nothing element throws
    ''' on Trim.
    ''' </summary>
    Public Shared Function Table2Html(ByRef asTable() As String, ByVal bBorder As Boolean) As String

        Dim sb As New StringBuilder
        Dim sBorder As String
        If bBorder Then
            sBorder = "1"
        Else
            sBorder = "0"
        End If

        sb.AppendLine("<table border=""" & sBorder & """>")
        sb.AppendLine("<tr>")

        ' For a one-dimensional array GetLength(0) is the same as Length.
        For Y As Integer = 0 To asTable.GetLength(0) - 1
            sb.AppendLine("<td>")
            Dim sCell As String

            sCell = asTable(Y)
            If sCell.Trim.Length = 0 Then
                sb.Append("&nbsp;")
            Else
                sb.Append(HTMLEncode(sCell))
            End If

            sb.AppendLine("</td>")
        Next
        sb.AppendLine("</tr>")
        sb.AppendLine("</table>")

        Return sb.ToString

    End Function

    ''' <summary>
    ''' The result has the form "yyyy-MM-ddT" followed by a long time string and a signed "hh:mm"
    ''' offset. Each part reads the clock again rather than using one stored DateTime.
    ''' </summary>
    Public Shared Function GetActualHtmlDate() As String

        Dim sDateString As String

        ' Year, month and day come from UTC and are zero-padded to 4, 2 and 2 digits.
        sDateString = DateTime.UtcNow.Year.ToString.PadLeft(4, "0"c) & "-"
        sDateString = sDateString & DateTime.UtcNow.Month.ToString.PadLeft(2, "0"c) & "-"
        sDateString = sDateString & DateTime.UtcNow.Day.ToString.PadLeft(2, "0"c) & "T"
        ' ToLongTimeString follows the current culture's long time pattern, so the clock part can
        ' differ between machines, for example "14:05:09" or "2:05:09 PM".
        sDateString &= DateTime.UtcNow.ToLongTimeString
        ' UtcNow already has Kind Utc, so ToUniversalTime leaves it unchanged. The subtraction
        ' ignores Kind, so the TimeSpan is the local clock's offset from UTC.
        Dim dtsTime As TimeSpan = DateTime.Now - DateTime.UtcNow.ToUniversalTime
        ' For UTC+2, Hours is 2 and "+02:" is written. For UTC-5, Hours is -5 and the negated
        ' value gives "-05:".
        If dtsTime.Hours >= 0 Then
            sDateString &= "+" & dtsTime.Hours.ToString.PadLeft(2, "0"c) & ":"
        Else
            sDateString &= "-" & (dtsTime.Hours * -1).ToString.PadLeft(2, "0"c) & ":"
        End If
        sDateString &= dtsTime.Minutes.ToString.PadLeft(2, "0"c)

        Return sDateString

    End Function

    Public Shared Function GetHtmlLinks(ByVal sData As String, ByVal bDecode As Boolean) As List(Of String)


        ' The dictionary is used only for quick duplicate checks, while the list keeps the order
        ' in which hosts were first met.
        Dim aHosts As New Dictionary(Of String, String)
        sData = sData.ToLower
        If bDecode Then sData = DecodeSecureHtml(sData)

        Dim alLinks As New List(Of String)
        Dim sHost As String = ""

        Try

            ' A match needs a scheme, "://", at least one dotted host part and at least one
            ' trailing character.
            Dim mc As MatchCollection = Regex.Matches(sData, "(http|ftp|https|file):\/\/[\w\-_]+(\.[\w\-_]+)+([\w\-\.,@?^=%&amp;:/~\+#]*[\w\-\@?^=%&amp;/~\+#])", RegexOptions.IgnoreCase Or RegexOptions.Compiled)

            For Each m As Match In mc
                Try
                    ' Quote characters are removed in case a match picked them up from an
                    ' attribute value.
                    sHost = m.Value.Replace("""", "").Trim
                    If bDecode Then sHost = DecodeSecureHtml(Regex.Replace(sHost, "\r\n", String.Empty))

                    If sHost.IndexOf("//") > 0 Then sHost = sHost.Substring(sHost.IndexOf("//") + 2).Trim
                    If sHost.IndexOf("/"c) > 0 Then sHost = sHost.Substring(0, sHost.IndexOf("/"c)).Trim
                    If sHost.IndexOf("?"c) > 0 Then sHost = sHost.Substring(0, sHost.IndexOf("?"c)).Trim
                    If sHost.StartsWith("www.") Then sHost = sHost.Substring(4)
                Catch
                    ' mach nix...

                End Try
                ' Empty results and anything still containing "=", "@" or ":" are skipped, so a
                ' host with a port such as "example.com:8080" or one with user info is never
                ' listed.
                If Not aHosts.ContainsKey(sHost) AndAlso sHost.Length > 0 AndAlso Not sHost.Contains("=") AndAlso Not sHost.Contains("@") AndAlso Not sHost.Contains(":") Then
                    aHosts.Add(sHost, sHost)
                    alLinks.Add(sHost)
                End If

            Next
        Catch

        End Try
        Return alLinks
    End Function

    ''' <summary>
    ''' This peels off layers of encoding in three steps: repeated percent-unescaping, then the
    ''' framework HTML decoder, then a last pass for bare numeric codes. It reverses the output of
    ''' EncodeSecureHtml.
    ''' </summary>
    Public Shared Function DecodeSecureHtml(ByVal sHtml As String) As String
        ' Each pass that changes the string turns at least one three-character "%XX" escape into
        ' fewer characters, so the string shrinks and the loop must end. Escapes that cannot be
        ' decoded are left in place. For example "%2541" becomes "%41", then "A", and the third
        ' pass finds nothing to change.
        Do Until sHtml = System.Uri.UnescapeDataString(sHtml)
            sHtml = System.Uri.UnescapeDataString(sHtml)
        Loop
        ' This handles named entities and well-formed decimal or hex references such as "&#65;"
        ' and "&#x41;", which covers both forms EncodeSecureHtml writes.
        sHtml = System.Web.HttpUtility.HtmlDecode(sHtml)
        Dim dicEntities As New Dictionary(Of String, String)

        ' This catches numeric forms that HtmlDecode leaves alone, such as "&#65" or "&65"
        ' without a semicolon; both become "A". When a ";" is present the number does not
        ' parse and the match is skipped. An empty number or a value above 65535 also throws
        ' and is skipped.
        Dim oRegex As New Regex("&(#)?([0-9]*)(;)?")
        For Each m As Match In oRegex.Matches(sHtml)
            If Not dicEntities.ContainsKey(m.Value) Then
                Try
                    dicEntities.Add(m.Value, Convert.ToChar(Convert.ToInt32(m.Value.Replace("#", "").Replace("&", ""))))
                Catch
                End Try
            End If
        Next

        ' Every distinct match is replaced everywhere it occurs, using the characters collected
        ' above.
        For Each kvp As KeyValuePair(Of String, String) In dicEntities
            sHtml = sHtml.Replace(kvp.Key, kvp.Value)
        Next

        Return sHtml


    End Function

    ''' <summary>
    ''' Every character of the input becomes a numeric character reference, chosen at random as hex
    ''' or decimal. For example "A" becomes "&amp;#x41;" or "&amp;#65;", so two calls on the same
    ''' text usually give different strings. Each UTF-16 code unit is encoded on its own.
    ''' </summary>
    Public Shared Function EncodeSecureHtml(ByVal sText As String) As String
        Dim sb As New StringBuilder

        ' The seed is the low 16 bits of the current tick count, a value from 0 to 65535. Two
        ' calls whose tick counts share those bits make the same sequence of choices.
        Dim r As New Random(CInt(DateTime.Now.Ticks And 65535))
        For Each c As Char In sText.ToCharArray
            ' The upper bound of Next is exclusive, so it returns 0 or 1 and each character has an
            ' even chance of either form.
            If r.Next(0, 2) = 1 Then
                sb.Append("&#x")
                ' "x2" pads to at least two hex digits, and larger values use as many digits
                ' as needed; "€" gives "&#x20ac;".
                sb.AppendFormat("{0:x2}", AscW(c))
                sb.Append(";"c)
            Else
                ' The decimal form uses no padding, so "A" gives "&#65;" and "€" gives "&#8364;".
                sb.Append("&#" & AscW(c).ToString & ";")
            End If
        Next
        Return sb.ToString

    End Function

End Class
