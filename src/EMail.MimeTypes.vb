Partial Public Class EMail
    Implements IDisposable

    ''' <summary>
    ''' Retourne le type MIME à partir d'un nom de fichier
    ''' </summary>
    Private Shared Function GetMimeType(ByVal sFileName As String) As String

        ' Only the file name is examined, never the file's content, so a renamed file gets the
        ' type of its new extension. The extension is lower-cased and then every dot is
        ' removed, not just a leading one. For example, if the helper yields ".JPG", ToLowerInvariant
        ' gives ".jpg" and Replace gives "jpg", which reaches the image/jpeg case below.
        ' ToLowerInvariant ignores the current thread culture, so "GIF" lowers to "gif" even
        ' under a Turkish culture. If the helper returns
        ' Nothing, ToLowerInvariant throws here before any case is tried.
        Dim sExtension As String = Files.GetFileExtension(sFileName).ToLowerInvariant.Replace(".", "")
        ' Select Case compares whole strings and takes the first Case that matches. So "doc"
        ' never catches "docx", and an extension listed twice would only ever reach its
        ' earlier entry. Every label is lower-case with no dot. A label with a capital letter
        ' or a dot could never match the key built above under the default binary string
        ' comparison.
        Select Case sExtension

            ' Labels are compared as text even when they look numeric, so "323" matches only
            ' that exact string, and any other run of digits reaches Case Else.
            Case "323"                                      ' text/h323 
                ' Each Case ends in a Return, so the first label equal to the key leaves the
                ' function at once and nothing after the Select runs. Being Shared, the function
                ' reads no instance field and keeps nothing between calls, so its result depends
                ' only on the key. For example, an extension of ".323" becomes the key "323" and
                ' returns the string below exactly as written.
                Return "text/h323"
            Case "3dm", "3dmf"                              ' x-world/x-3dmf 
                ' "3dm" and "3dmf" share this Case, and "qd3" and "qd3d" further down return the
                ' same string from their own Cases. Changing the type here without editing those
                ' two Cases would leave the four extensions returning different strings.
                Return "x-world/x-3dmf"

            Case "aab"                                      ' application/x-authorware-bin 
                ' "aab", "aam" and "aas" differ only in their last letter, and each returns a
                ' distinct string. Because the whole key must match, a longer extension that
                ' begins with "aa" reaches none of them and falls to Case Else.
                Return "application/x-authorware-bin"
            Case "aam"                                      ' application/x-authorware-map 
                Return "application/x-authorware-map"
            Case "aas"                                      ' application/x-authorware-seg 
                Return "application/x-authorware-seg"
            Case "abc"                                      ' text/vnd.abc 
                Return "text/vnd.abc"
            Case "acx"                                      ' application/internet-property-stream 
                Return "application/internet-property-stream"
            Case "acgi"                                     ' text/html 
                ' "acgi" returns the same HTML type as "htm", "html", "htmls", "htx", "stm" and
                ' "shtml" further down, each in its own Case. An HTML-like extension gets this
                ' type only if its exact spelling is one of these seven labels.
                Return "text/html"
            Case "afl"                                      ' video/animaflex 
                Return "video/animaflex"
            Case "ai"                                       ' application/postscript 
                ' "ai" shares its type with "eps" and "ps", which sit in separate Cases in the e
                ' and p groups. A name ending ".AI" lowers to "ai" and lands here. Removing any
                ' one of the three Cases would send that extension to Case Else and its generic
                ' binary type.
                Return "application/postscript"
            Case "aif"                                      ' audio/x-aiff 
                Return "audio/x-aiff"
            Case "aifc"                                     ' audio/x-aiff 
                Return "audio/x-aiff"
            Case "aiff"                                     ' audio/x-aiff
                ' "aif", "aifc" and "aiff" are three separate Cases with one result. The key "aif"
                ' never catches "aiff", so each spelling needs its own label. Dropping one would
                ' send that spelling to Case Else.
                Return "audio/x-aiff"
            Case "aim"                                      ' application/x-aim
                Return "application/x-aim"
            Case "aip"                                      ' text/x-audiosoft-intra 
                Return "text/x-audiosoft-intra"
            Case "ani"                                      ' application/x-navi-animation 
                Return "application/x-navi-animation"
            Case "aos"                                      ' application/x-nokia-9000-communicator-add-on-software 
                ' The returned string is handed back verbatim, however long. The function never
                ' shortens, splits or checks it, so a caller receives exactly these characters.
                Return "application/x-nokia-9000-communicator-add-on-software"
            Case "aps"                                      ' application/mime 
                Return "application/mime"
            Case "art"                                      ' image/x-jg 
                Return "image/x-jg"
            Case "asm"                                      ' text/x-asm 
                Return "text/x-asm"
            Case "asp"                                      ' text/asp 
                Return "text/asp"
            Case "asx"                                      ' application/x-mplayer2 
                ' "asx" gets its own type, while "asf" and "asr" just below share a different one.
                ' The labels within a letter group are not strictly sorted, so finding an
                ' extension means scanning the whole block rather than relying on its alphabetical
                ' position.
                Return "application/x-mplayer2"
            ' A comma list behaves the same as one Case per label. Elsewhere several
            ' extensions reach one type through separate Cases instead, with the same result.
            Case "asf", "asr"                               ' video/x-ms-asf 
                Return "video/x-ms-asf"

            Case "au"                                       ' audio/basic 
                ' "au" and "snd" return the same audio string from separate Cases. The key was
                ' lower-cased before matching, so a single lower-case label covers ".AU", ".Au"
                ' and ".au" alike.
                Return "audio/basic"
            Case "avi"                                      ' video/x-msvideo 
                Return "video/x-msvideo"
            Case "avs"                                      ' video/avs-video 
                Return "video/avs-video"
            Case "axs"                                      ' application/olescript 
                Return "application/olescript"

            Case "bas"                                      ' text/plain 
                Return "text/plain"
            Case "bcpio"                                    ' application/x-bcpio 
                Return "application/x-bcpio"
            Case "bin"                                      ' application/octet-Stream 
                Return "application/octet-Stream"
            Case "bmp"                                      ' image/bmp 
                Return "image/bmp"
            Case "bm"                                       ' image/bmp 
                ' "bm" and "bmp" return the same image type through two Cases. Their keys differ,
                ' so the order between these two Cases has no effect on either result.
                Return "image/bmp"
            Case "boo"                                      ' application/book 
                Return "application/book"
            Case "book"                                     ' application/book
                Return "application/book"
            Case "boz"                                      ' application/x-bzip2 
                ' "boz" and "bz2" below both give the bzip2 type, while "bz" returns a different
                ' string with no 2. A name ending ".BZ2" lowers to "bz2" and gets the bzip2 type,
                ' and one ending ".bz" gets the shorter type.
                Return "application/x-bzip2"
            Case "bsh"                                      ' application/x-bsh 
                Return "application/x-bsh"
            Case "bz"                                       ' application/x-bzip
                Return "application/x-bzip"
            Case "bz2"                                      ' application/x-bzip2
                Return "application/x-bzip2"

            Case "c"                                        ' text/plain 
                ' "c" is a one-letter label. Lower-casing folds ".C" and ".c" into the key "c", so
                ' both reach this text type. "cc", "cpp", "cxx" and "c++" do not reach here and
                ' are matched by the large plain-text list further down, which returns the same
                ' string.
                Return "text/plain"
            Case "cat"                                      ' application/vnd.ms-pkiseccat 
                Return "application/vnd.ms-pkiseccat"
            Case "cdf"                                      ' application/x-cdf 
                Return "application/x-cdf"
            Case "cer"                                      ' application/x-x509-ca-cert 
                ' "cer" shares its certificate type with "crt" and "der", each in its own Case.
                ' All three must be edited together if this type is revised, or the three
                ' extensions would begin returning different strings.
                Return "application/x-x509-ca-cert"
            ' This returns the same string as Case Else, as do "dms", "exe", "lha" and "lzh"
            ' below, so deleting any of these cases would not change what the function
            ' returns.
            Case "class"                                    ' application/octet-stream 
                Return "application/octet-stream"
            Case "clp"                                      ' application/x-msclip 
                Return "application/x-msclip"
            Case "cmx"                                      ' image/x-cmx 
                Return "image/x-cmx"
            Case "cod"                                      ' image/cis-cod 
                Return "image/cis-cod"
            Case "cpio"                                     ' application/x-cpio 
                Return "application/x-cpio"
            Case "crd"                                      ' application/x-mscardfile 
                Return "application/x-mscardfile"
            Case "crl"                                      ' application/pkix-crl 
                Return "application/pkix-crl"
            Case "crt"                                      ' application/x-x509-ca-cert 
                Return "application/x-x509-ca-cert"
            Case "csh"                                      ' application/x-csh 
                Return "application/x-csh"
            Case "css"                                      ' text/css 
                ' The function returns a bare type with no parameters such as a charset. For "css"
                ' and every other text type here, any parameter would have to be appended by the
                ' caller.
                Return "text/css"
            Case "ccad"                                     ' application/clariscad 
                Return "application/clariscad"
            Case "cco"                                      ' application/x-cocoa 
                Return "application/x-cocoa"
            Case "cha"                                      ' application/x-chat 
                Return "application/x-chat"
            Case "chat"                                     ' application/x-chat
                ' "cha" and "chat" return one string. "cha" comes first, but a key can equal at
                ' most one of these labels, so their order does not matter for either.
                Return "application/x-chat"
            Case "cpt"                                      ' application/x-cpt 
                Return "application/x-cpt"

            Case "dcr", "dir"                               ' application/x-director 
                ' "dcr" and "dir" share this Case, and "dxr" a few Cases later returns the same
                ' string from its own Case. The three keys are distinct, so folding "dxr" into
                ' this list would leave every result unchanged.
                Return "application/x-director"
            Case "der"                                      ' application/x-x509-ca-cert 
                Return "application/x-x509-ca-cert"
            Case "dll"                                      ' application/x-msdownload 
                Return "application/x-msdownload"
            Case "dms"                                      ' application/octet-stream 
                Return "application/octet-stream"
            ' Only the exact extensions "doc" and "dot" reach this type. The Office Open XML
            ' forms "docx", "docm", "dotx" and "dotm" each have their own case further down
            ' and are never matched here.
            Case "doc", "dot"                               ' application/msword 
                Return "application/msword"
            Case "dvi"                                      ' application/x-dvi 
                Return "application/x-dvi"
            Case "dxr"                                      ' application/x-director 
                Return "application/x-director"

            Case "deepv"                                    ' application/x-deepv 
                Return "application/x-deepv"
            Case "dif"                                      ' video/x-dv 
                ' "dif" and "dv" return the same video string from separate Cases. "dvi", only one
                ' letter longer than "dv", is handled by its own earlier Case and returns a
                ' different type.
                Return "video/x-dv"
            Case "dl"                                       ' video/dl 
                Return "video/dl"
            Case "dp"                                       ' application/commonground 
                Return "application/commonground"
            Case "drw"                                      ' application/drafting 
                Return "application/drafting"
            Case "dv"                                       ' video/x-dv 
                Return "video/x-dv"
            Case "dwf"                                      ' drawing/x-dwf (old) 
                ' The text before the slash here, "drawing", is returned as written. The function
                ' applies no check that this part belongs to any particular set. The same holds
                ' for "x-world", "i-world", "paleovu", "model", "chemical", "xgl" and
                ' "x-conference" elsewhere in the Select.
                Return "drawing/x-dwf"
            Case "dwg"                                      ' application/acad 
                Return "application/acad"
            Case "dxf"                                      ' application/dxf 
                Return "application/dxf"

            Case "eps"                                      ' application/postscript 
                Return "application/postscript"
            Case "etx"                                      ' text/x-setext 
                Return "text/x-setext"
            Case "evy"                                      ' application/envoy 
                Return "application/envoy"
            Case "exe"                                      ' application/octet-stream 
                Return "application/octet-stream"

            Case "el"                                       ' text/x-script.elisp 
                Return "text/x-script.elisp"
            Case "elc"                                      ' application/x-bytecode.elisp (compiled elisp) 
                ' A key of "elc" returns the string on the next line. "el", its shorter neighbour,
                ' returns a text type, and the two never overlap because matching is exact.
                Return "application/x-elc"
            Case "es"                                       ' application/x-esrehber 
                Return "application/x-esrehber"

            Case "fif"                                      ' application/fractals 
                Return "application/fractals"
            Case "flr"                                      ' x-world/x-vrml 
                ' "flr" is one of six extensions that return this VRML world type. The others are
                ' "vrml", "wrl", "wrz", "xaf" and "xof", spread across four other Cases. Keeping
                ' the mapping consistent after a change means updating all of them.
                Return "x-world/x-vrml"
            Case "fdf"                                      ' application/vnd.fdf 
                Return "application/vnd.fdf"
            Case "fli"                                      ' video/fli
                Return "video/fli"
            Case "flx"                                      ' text/vnd.fmi.flexstor 
                Return "text/vnd.fmi.flexstor"
            Case "fmf"                                      ' video/x-atomic3d-feature 
                Return "video/x-atomic3d-feature"
            Case "fpx"                                      ' image/vnd.fpx 
                Return "image/vnd.fpx"
            Case "frl"                                      ' application/freeloader 
                Return "application/freeloader"
            Case "funk"                                     ' audio/make 
                ' "funk", "my" and "pfunk" all return this audio string. "pfunk" contains "funk"
                ' but is matched only by its own label, since no Case matches a key by suffix or
                ' substring.
                Return "audio/make"

            Case "gif"                                      ' image/gif 
                ' The key is never trimmed, so only the exact three letters "gif" reach here. If
                ' the helper returned text with stray whitespace, such as "gif ", that key would
                ' fall to Case Else.
                Return "image/gif"
            Case "gtar"                                     ' application/x-gtar 
                Return "application/x-gtar"
            Case "gz"                                       ' application/x-gzip 
                ' "gz" and "gzip" share this type through separate Cases, while "tgz" gets a
                ' different compressed type of its own. If the helper returns only the text after
                ' the last dot, "backup.tar.gz" reaches this Case rather than the "tar" Case.
                Return "application/x-gzip"

            Case "g3"                                       ' image/g3fax 
                Return "image/g3fax"
            Case "gl"                                       ' video/gl 
                Return "video/gl"
            Case "gsd"                                      ' audio/x-gsm 
                Return "audio/x-gsm"
            Case "gsm"                                      ' audio/x-gsm 
                Return "audio/x-gsm"
            Case "gsp"                                      ' application/x-gsp 
                Return "application/x-gsp"
            Case "gss"                                      ' application/x-gss 
                Return "application/x-gss"
            Case "gzip"                                     ' application/x-gzip 
                Return "application/x-gzip"

            Case "h"                                        ' text/plain 
                ' "h" returns the plain-text type, the same string as the "hh" label in the large
                ' list near the end. Lower-casing folds ".H" into "h", so an upper-case extension
                ' lands here too.
                Return "text/plain"
            Case "hdf"                                      ' application/x-hdf 
                Return "application/x-hdf"
            Case "hlp"                                      ' application/winhlp 
                Return "application/winhlp"
            Case "hqx"                                      ' application/mac-binhex40 
                Return "application/mac-binhex40"
            Case "hta"                                      ' application/hta 
                Return "application/hta"
            Case "htc"                                      ' text/x-component 
                Return "text/x-component"
            Case "htm"                                      ' text/html 
                Return "text/html"
            Case "html"                                     ' text/html 
                Return "text/html"
            Case "htt"                                      ' text/webviewhtml 
                Return "text/webviewhtml"
            Case "help"                                     ' application/x-helpfile 
                Return "application/x-helpfile"
            Case "hgl"                                      ' application/vnd.hp-HPGL 
                ' Only the key was lower-cased, never the result, so the returned string keeps its
                ' upper-case letters. MIME treats type names without regard to case, so the mixed
                ' case does not change the type meant. "hgl", "hpg" and "hpgl" return this same
                ' string.
                Return "application/vnd.hp-HPGL"
            Case "hlb"                                      ' text/x-script 
                Return "text/x-script"
            Case "hpg"                                      ' application/vnd.hp-HPGL 
                Return "application/vnd.hp-HPGL"
            Case "hpgl"                                     ' application/vnd.hp-HPGL 
                Return "application/vnd.hp-HPGL"
            Case "htmls"                                    ' text/html 
                Return "text/html"
            Case "htx"                                      ' text/html 
                Return "text/html"

            Case "ico"                                      ' image/x-icon 
                Return "image/x-icon"
            Case "ief"                                      ' image/ief 
                Return "image/ief"
            Case "iii"                                      ' application/x-iphone 
                Return "application/x-iphone"
            Case "ins", "isp"                               ' application/x-internet-signup 
                ' "ins" and "isp" share this Case, while "iii", two Cases earlier, has its own
                ' type. A key that matches none of the i labels, such as "ini", reaches Case Else
                ' and the generic binary type.
                Return "application/x-internet-signup"
            Case "ice"                                      ' x-conference/x-cooltalk 
                Return "x-conference/x-cooltalk"
            Case "iefs"                                     ' image/ief 
                ' "ief" and "iefs" return the same image string from separate Cases. "iefs" sits
                ' after "ice" rather than beside "ief", which shows that placement within the
                ' block follows no strict order.
                Return "image/ief"
            Case "iges", "igs"                              ' application/iges 
                Return "application/iges"

            Case "ima"                                      ' application/x-ima 
                Return "application/x-ima"
            Case "imap"                                     ' application/x-httpd-imap 
                Return "application/x-httpd-imap"
            Case "inf"                                      ' application/inf 
                Return "application/inf"
            Case "ip"                                       ' application/x-ip2 
                Return "application/x-ip2"
            Case "isu"                                      ' video/x-isvideo 
                Return "video/x-isvideo"
            Case "it"                                       ' audio/it 
                Return "audio/it"
            Case "iv"                                       ' application/x-inventor 
                Return "application/x-inventor"
            Case "ivr"                                      ' i-world/i-vrml 
                Return "i-world/i-vrml"
            Case "ivy"                                      ' application/x-livescreen 
                Return "application/x-livescreen"

            Case "jfif"                                     ' image/pipeg 
                Return "image/pipeg"
            ' Only dots are stripped from the key, so a hyphen survives and "jfif-tbnl" can
            ' match as written. Plain "jfif" is a separate case above and returns a different
            ' type from these four.
            Case "jpe", "jpeg", "jpg", "jfif-tbnl"          ' image/jpeg 
                Return "image/jpeg"
            Case "js"                                       ' application/x-javascript 
                ' "js" returns the script type shown. A key of "json" is not listed and falls to
                ' Case Else, because "js" does not match longer keys.
                Return "application/x-javascript"
            Case "jam"                                      ' audio/x-jam 
                Return "audio/x-jam"
            Case "jcm"                                      ' application/x-java-commerce 
                Return "application/x-java-commerce"
            Case "jps"                                      ' image/x-jps 
                Return "image/x-jps"
            Case "jut"                                      ' image/jutvision 
                Return "image/jutvision"

            Case "kar"                                      ' audio/midi 
                ' "kar" returns "audio/midi", the same string as "midi", while "mid" and "rmi"
                ' return "audio/mid", which is a different string. A caller comparing results for
                ' these four extensions therefore sees two distinct values.
                Return "audio/midi"
            Case "ksh"                                      ' text/x-script.ksh 
                Return "text/x-script.ksh"

            Case "latex"                                    ' application/x-latex 
                ' "latex" and "ltx" return the same type from separate Cases. "tex" returns a
                ' different string, and each of the three extensions is reached only by its exact
                ' label.
                Return "application/x-latex"
            Case "lha"                                      ' application/octet-stream 
                Return "application/octet-stream"
            Case "lsf", "lsx"                               ' video/x-la-asf 
                ' "lsf" and "lsx" share this video type. "lsp", three Cases later, returns a
                ' script type, so extensions that differ only in their final letter can map to
                ' unrelated types here.
                Return "video/x-la-asf"
            Case "lzh"                                      ' application/octet-stream 
                Return "application/octet-stream"
            Case "la"                                       ' audio/nspaudio 
                Return "audio/nspaudio"
            Case "lam"                                      ' audio/x-liveaudio 
                Return "audio/x-liveaudio"
            Case "lma"                                      ' audio/nspaudio 
                Return "audio/nspaudio"
            Case "lsp"                                      ' application/x-lisp 
                Return "application/x-lisp"
            Case "ltx"                                      ' application/x-latex 
                Return "application/x-latex"

            Case "m13", "m14"                               ' application/x-msmediaview 
                ' "m13" and "m14" share this Case, and "mvb" returns the same string from its own
                ' Case further down. Digits survive both ToLowerInvariant and the dot removal, so
                ' "file.M13" yields the key "m13" and lands here.
                Return "application/x-msmediaview"
            Case "m3u"                                      ' audio/x-mpegurl 
                Return "audio/x-mpegurl"
            Case "man"                                      ' application/x-troff-man 
                Return "application/x-troff-man"
            Case "mdb"                                      ' application/x-msaccess '
                Return "application/x-msaccess"
            Case "me"                                       ' application/x-troff-me 
                Return "application/x-troff-me"
            ' The same type is also returned for "mime" and "nws" in their own cases further
            ' down.
            Case "mht", "mhtml"                             ' message/rfc822 
                Return "message/rfc822"
            Case "mid"                                      ' audio/mid 
                Return "audio/mid"
            Case "mny"                                      ' application/x-msmoney 
                Return "application/x-msmoney"
            Case "mov"                                      ' video/quicktime 
                ' "mov", "moov" and "qt" return the same video string from three separate Cases
                ' spread over the m and q groups. All three must change together if this type is
                ' revised.
                Return "video/quicktime"
            Case "movie"                                    ' video/x-sgi-movie 
                Return "video/x-sgi-movie"
            Case "mp2"                                      ' video/mpeg 
                ' "mp2" returns a video type, while "mp3" in the next Case returns an audio type.
                ' "m2a", "mpa" and "mpga" also return the audio type, so the extension alone
                ' decides which of the two MPEG strings a file gets.
                Return "video/mpeg"
            Case "mp3"                                      ' audio/mpeg 
                Return "audio/mpeg"
            Case "mpe", "mpg"                               ' video/mpeg 
                ' "mpe" and "mpg" share this Case, and "mpeg", "mp2", "mpv2", "m1v" and "m2v"
                ' return the same video string from their own Cases. That makes seven labels in
                ' six Cases giving this one result.
                Return "video/mpeg"
            Case "mpeg"                                     ' video/mpeg
                Return "video/mpeg"
            Case "mpp"                                      ' application/vnd.ms-project 
                Return "application/vnd.ms-project"
            Case "mpv2"                                     ' video/mpeg 
                ' "mpv2" returns the MPEG video type, while "mpv" further down returns a project
                ' type. The trailing digit makes them different keys, so neither Case can catch
                ' the other's extension.
                Return "video/mpeg"
            Case "mvb"                                      ' application/x-msmediaview 
                Return "application/x-msmediaview"

            Case "m1v"                                      ' video/mpeg 
                Return "video/mpeg"
            Case "m2a"                                      ' audio/mpeg 
                Return "audio/mpeg"
            Case "m2v"                                      ' video/mpeg 
                Return "video/mpeg"
            Case "map"                                      ' application/x-navimap 
                Return "application/x-navimap"
            Case "mbd"                                      ' application/mbedlet 
                Return "application/mbedlet"
            ' Characters other than the dot are kept in the key, so the "$" must be present in
            ' the extension for this case to match.
            Case "mc$"                                      ' application/x-magic-cap-package-1.0 
                Return "application/x-magic-cap-package-1.0"
            Case "mcd"                                      ' application/mcad 
                Return "application/mcad"
            Case "mcf"                                      ' image/vasa 
                Return "image/vasa"
            Case "mcp"                                      ' application/netmc 
                Return "application/netmc"
            Case "midi"                                     ' audio/midi 
                Return "audio/midi"
            Case "mif"                                      ' application/x-mif 
                Return "application/x-mif"
            Case "mime"                                     ' message/rfc822 
                Return "message/rfc822"
            Case "mjf"                                      ' audio/x-vnd.AudioExplosion.MjuiceMediaFile 
                Return "audio/x-vnd.AudioExplosion.MjuiceMediaFile"
            Case "mjpg"                                     ' video/x-motion-jpeg 
                Return "video/x-motion-jpeg"
            Case "mm"                                       ' application/base64 
                ' "mm" and "mme" return the same string from separate Cases. The Select imposes no
                ' minimum key length: even the one-letter key "m" is matched, by the plain-text
                ' list.
                Return "application/base64"
            Case "mme"                                      ' application/base64 
                Return "application/base64"
            Case "mod"                                      ' audio/mod 
                Return "audio/mod"
            Case "moov"                                     ' video/quicktime 
                Return "video/quicktime"
            Case "mpa"                                      ' audio/mpeg 
                Return "audio/mpeg"
            Case "mpc"                                      ' application/x-project 
                Return "application/x-project"
            Case "mpga"                                     ' audio/mpeg 
                Return "audio/mpeg"
            Case "mpt"                                      ' application/x-project 
                Return "application/x-project"
            Case "mpv"                                      ' application/x-project 
                Return "application/x-project"
            Case "mpx"                                      ' application/x-project 
                Return "application/x-project"
            Case "mrc"                                      ' application/marc 
                Return "application/marc"
            Case "ms"                                       ' application/x-troff-ms 
                Return "application/x-troff-ms"
            Case "mv"                                       ' video/x-sgi-movie 
                ' "mv" and "movie" return the same string from separate Cases in the m group, with
                ' "movie" placed well before "mv".
                Return "video/x-sgi-movie"
            Case "my"                                       ' audio/make 
                Return "audio/make"
            Case "mzz"                                      ' application/x-vnd.AudioExplosion.mzz 
                Return "application/x-vnd.AudioExplosion.mzz"

            Case "nws"                                      ' message/rfc822 
                Return "message/rfc822"

            Case "nap", "naplps"                            ' image/naplps
                ' "nap" and "naplps" share this Case. The key is compared as a whole extension, so
                ' "nap" does not make the longer label redundant, and both spellings are needed to
                ' reach this type.
                Return "image/naplps"

            Case "nc"                                       ' application/x-netcdf 
                Return "application/x-netcdf"
            Case "ncm"                                      ' application/vnd.nokia.configuration-message 
                Return "application/vnd.nokia.configuration-message"
            Case "nif", "niff"                              ' image/x-niff 
                Return "image/x-niff"
            Case "nix"                                      ' application/x-mix-transfer 
                Return "application/x-mix-transfer"
            Case "nsc"                                      ' application/x-conference 
                Return "application/x-conference"
            Case "nvd"                                      ' application/x-navidoc 
                Return "application/x-navidoc"

            Case "oda"                                      ' application/oda 
                Return "application/oda"
            Case "omc"                                      ' application/x-omc 
                Return "application/x-omc"
            Case "omcd"                                     ' application/x-omcdatamaker 
                Return "application/x-omcdatamaker"
            Case "omcr"                                     ' application/x-omcregerator 
                ' "omc", "omcd" and "omcr" return three different strings, so the one-letter
                ' suffix decides the type. Any further variant that is not listed would reach Case
                ' Else.
                Return "application/x-omcregerator"

            Case "p10"                                      ' application/pkcs10 
                Return "application/pkcs10"
            Case "p12"                                      ' application/pkcs-12 
                ' Callers get the string in this Return for "p12", which is the same string "pfx"
                ' returns further down.
                Return "application/x-pkcs12"
            Case "p7b"                                      ' application/x-pkcs7-certificates 
                Return "application/x-pkcs7-certificates"
            Case "p7c"                                      ' application/x-pkcs7-mime 
                Return "application/x-pkcs7-mime"
            Case "p7m"                                      ' application/x-pkcs7-mime 
                ' "p7c" and "p7m" return the same string. Digits and letters mix freely in these
                ' keys, and lower-casing turns ".P7M" into "p7m", so an upper-case extension still
                ' lands here.
                Return "application/x-pkcs7-mime"
            Case "p7r"                                      ' application/x-pkcs7-certreqresp 
                Return "application/x-pkcs7-certreqresp"
            Case "p7s"                                      ' application/x-pkcs7-signature 
                ' "p7s" and "p7a" further down return the same signature type. "sig" near the end
                ' returns a different signature string, so "sig" and these two labels are not
                ' interchangeable.
                Return "application/x-pkcs7-signature"
            Case "pbm"                                      ' image/x-portable-bitmap 
                Return "image/x-portable-bitmap"
            Case "pdf"                                      ' application/pdf 
                ' A name such as "report.PDF" lowers to "pdf" and lands here. The key carries no
                ' path, so the folder the file sits in plays no part in the result.
                Return "application/pdf"
            Case "pfx"                                      ' application/x-pkcs12 
                Return "application/x-pkcs12"
            Case "pgm"                                      ' image/x-portable-graymap 
                Return "image/x-portable-graymap"
            Case "pko"                                      ' application/ynd.ms-pkipko 
                Return "application/ynd.ms-pkipko"
            Case "pma"                                      ' application/x-perfmon 
                Return "application/x-perfmon"
            Case "pmc"                                      ' application/x-perfmon 
                Return "application/x-perfmon"
            Case "pml"                                      ' application/x-perfmon 
                Return "application/x-perfmon"
            Case "pmr"                                      ' application/x-perfmon 
                Return "application/x-perfmon"
            Case "pmw"                                      ' application/x-perfmon 
                ' "pma", "pmc", "pml", "pmr" and "pmw" are five consecutive Cases that all return
                ' this one string. Each is reachable only by its exact three-letter key.
                Return "application/x-perfmon"
            Case "png"                                      ' image/png 
                ' "png" returns "image/png", and "x-png" near the end returns the same string. A
                ' name like "photo.Png" becomes "png" after lowering and reaches this Case.
                Return "image/png"
            Case "pnm"                                      ' image/x-portable-anymap 
                Return "image/x-portable-anymap"
            ' "ppa" and "pwz" further down give this same type through their own cases, while
            ' "ppz" returns a different string.
            Case "pot", "pps", "ppt"                        ' application/vnd.ms-powerpoint 
                Return "application/vnd.ms-powerpoint"
            Case "ppm"                                      ' image/x-portable-pixmap 
                Return "image/x-portable-pixmap"
            Case "prf"                                      ' application/pics-rules 
                Return "application/pics-rules"
            Case "ps"                                       ' application/postscript 
                Return "application/postscript"
            Case "pub"                                      ' application/x-mspublisher 
                Return "application/x-mspublisher"

            Case "p"                                        ' text/x-pascal 
                ' "p" returns "text/x-pascal", while "pas" returns "text/pascal". The two strings
                ' differ, so a caller comparing results sees two values for these extensions.
                Return "text/x-pascal"
            Case "p7a"                                      ' application/x-pkcs7-signature 
                Return "application/x-pkcs7-signature"
            Case "part"                                     ' application/pro_eng 
                Return "application/pro_eng"
            Case "pas"                                      ' text/pascal 
                Return "text/pascal"
            Case "pcl"                                      ' application/x-pcl '
                Return "application/x-pcl"                  'old - application/vnd.hp-PCL 
            Case "pct"                                      ' image/x-pict
                Return "image/x-pict"
            Case "pcx"                                      ' image/x-pcx 
                Return "image/x-pcx"
            Case "pdb"                                      ' chemical/x-pdb 
                Return "chemical/x-pdb"
            Case "pfunk"                                    ' audio/make 
                Return "audio/make"
            Case "pic"                                      ' image/pict 
                Return "image/pict"
            Case "pict"                                     ' image/pict 
                ' "pic" and "pict" return "image/pict", while "pct" returns "image/x-pict", so
                ' these three similar extensions yield two different strings.
                Return "image/pict"
            Case "pkg"                                      ' application/x-newton-compatible-pkg 
                Return "application/x-newton-compatible-pkg"
            Case "plx"                                      ' application/x-PiXCLscript 
                Return "application/x-PiXCLscript"
            Case "pm"                                       ' image/x-xpixmap 
                Return "image/x-xpixmap"
            Case "pm4"                                      ' application/x-pagemaker 
                Return "application/x-pagemaker"
            Case "pm5"                                      ' application/x-pagemaker 
                ' "pm4" and "pm5" return the same string. "pm" on its own returns an unrelated
                ' image type, because that label matches only the two-letter key exactly.
                Return "application/x-pagemaker"
            Case "pov"                                      ' model/x-pov 
                Return "model/x-pov"
            Case "ppa"                                      ' application/vnd.ms-powerpoint 
                Return "application/vnd.ms-powerpoint"
            Case "ppz"                                      ' application/mspowerpoint 
                Return "application/mspowerpoint"
            Case "pre"                                      ' application/x-freelance 
                Return "application/x-freelance"
            Case "prt"                                      ' application/pro_eng 
                ' "part" and "prt" return the same string, which contains an underscore. No
                ' character of a returned type is ever altered, so the underscore reaches the
                ' caller as written.
                Return "application/pro_eng"
            Case "pvu"                                      ' paleovu/x-pv 
                Return "paleovu/x-pv"
            Case "pwz"                                      ' application/vnd.ms-powerpoint 
                Return "application/vnd.ms-powerpoint"
            Case "py"                                       ' text/x-script.phyton 
                Return "text/x-script.phyton"
            Case "pyc"                                      ' applicaiton/x-bytecode.python 
                Return "applicaiton/x-bytecode.python"

            Case "qt"                                       ' video/quicktime 
                Return "video/quicktime"
            Case "qcp"                                      ' audio/vnd.qcelp 
                Return "audio/vnd.qcelp"
            Case "qd3"                                      ' x-world/x-3dmf 
                Return "x-world/x-3dmf"
            Case "qd3d"                                     ' x-world/x-3dmf 
                Return "x-world/x-3dmf"
            Case "qif"                                      ' image/x-quicktime 
                Return "image/x-quicktime"
            Case "qtc"                                      ' video/x-qtc 
                Return "video/x-qtc"
            Case "qti"                                      ' image/x-quicktime 
                Return "image/x-quicktime"
            Case "qtif"                                     ' image/x-quicktime 
                ' "qif", "qti" and "qtif" return one image string, while "qt" and "qtc" return two
                ' different video strings. A key one letter longer or shorter can land under
                ' another top-level type entirely.
                Return "image/x-quicktime"

            Case "ra"                                       ' audio/x-pn-realaudio 
                Return "audio/x-pn-realaudio"
            Case "ram"                                      ' audio/x-pn-realaudio 
                ' "ra", "ram", "rmm" and "rmp" return the same audio string, and "rpm" returns a
                ' longer variant of it. A key of "rpm" is matched only by its own Case, whatever
                ' the file actually contains.
                Return "audio/x-pn-realaudio"
            Case "ras"                                      ' image/x-cmu-raster 
                Return "image/x-cmu-raster"
            Case "rgb"                                      ' image/x-rgb 
                Return "image/x-rgb"
            Case "rmi"                                      ' audio/mid '
                Return "audio/mid"
            Case "roff"                                     ' application/x-troff 
                Return "application/x-troff"
            Case "rtf"                                      ' application/rtf 
                Return "application/rtf"
            Case "rtx"                                      ' text/richtext 
                Return "text/richtext"
            Case "rast"                                     ' image/cmu-raster 
                ' "rast" returns "image/cmu-raster", a different string from the
                ' "image/x-cmu-raster" returned for "ras". A caller comparing types therefore sees
                ' two values for these two extensions.
                Return "image/cmu-raster"
            Case "rexx"                                     ' text/x-script.rexx 
                Return "text/x-script.rexx"
            Case "rf"                                       ' image/vnd.rn-realflash 
                Return "image/vnd.rn-realflash"
            Case "rm"                                       ' application/vnd.rn-realmedia 
                Return "application/vnd.rn-realmedia"
            Case "rmm"                                      ' audio/x-pn-realaudio 
                Return "audio/x-pn-realaudio"
            Case "rmp"                                      ' audio/x-pn-realaudio 
                Return "audio/x-pn-realaudio"
            Case "rng"                                      ' application/ringing-tones 
                Return "application/ringing-tones"
            Case "rnx"                                      ' application/vnd.rn-realplayer 
                Return "application/vnd.rn-realplayer"
            Case "rp"                                       ' image/vnd.rn-realpix 
                Return "image/vnd.rn-realpix"
            Case "rpm"                                      ' audio/x-pn-realaudio-plugin 
                Return "audio/x-pn-realaudio-plugin"
            Case "rss"                                      ' text/xml 
                ' "rss" returns the same "text/xml" string as "xml" near the end, so an "rss" file
                ' is typed from its extension alone and does not get a type of its own.
                Return "text/xml"
            Case "rt"                                       ' text/richtext 
                Return "text/richtext"
            Case "rv"                                       ' video/vnd.rn-realvideo  
                Return "video/vnd.rn-realvideo"

            Case "scd"                                      ' application/x-msschedule 
                Return "application/x-msschedule"
            Case "sct"                                      ' text/scriptlet 
                Return "text/scriptlet"
            Case "setpay"                                   ' application/set-payment-initiation 
                ' "setpay", "setreg" and "set" are three different keys with three different
                ' types. "set", placed later, does not catch the two longer keys, and they do not
                ' catch it.
                Return "application/set-payment-initiation"
            Case "setreg"                                   ' application/set-registration-initiation 
                Return "application/set-registration-initiation"
            Case "sh"                                       ' application/x-sh 
                Return "application/x-sh"
            Case "shar"                                     ' application/x-shar 
                Return "application/x-shar"
            Case "sit"                                      ' application/x-stuffit 
                Return "application/x-stuffit"
            Case "spc"                                      ' application/x-pkcs7-certificates 
                Return "application/x-pkcs7-certificates"
            Case "spl"                                      ' application/futuresplash 
                Return "application/futuresplash"
            Case "src"                                      ' application/x-wais-source 
                Return "application/x-wais-source"
            Case "stl"                                      ' application/vnd.ms-pkistl 
                Return "application/vnd.ms-pkistl"
            Case "stm"                                      ' text/html 
                Return "text/html"
            Case "svg"                                      ' image/svg+xml 
                ' The plus sign is part of the returned string only; the key "svg" has no special
                ' characters. Because only dots are removed from keys, a "+" inside an extension,
                ' as in "c++", is kept and matched literally.
                Return "image/svg+xml"
            Case "sv4crc"                                   ' application/x-sv4crc 
                Return "application/x-sv4crc"
            Case "swf"                                      ' application/x-shockwave-flash 
                Return "application/x-shockwave-flash"
            Case "s"                                        ' text/x-asm 
                ' "s" and "asm" return "text/x-asm" from separate Cases. "s3m", the next Case,
                ' begins with "s" yet returns an audio type, since only an exact key reaches a
                ' label.
                Return "text/x-asm"
            Case "s3m"                                      ' audio/s3m 
                Return "audio/s3m"
            Case "sbk"                                      ' application/x-tbook 
                Return "application/x-tbook"
            Case "scm"                                      ' video/x-scm 
                Return "application/x-lotusscreencam"
            Case "sdp"                                      ' application/sdp
                Return "application/sdp"
            Case "sdr"                                      ' application/sounder 
                Return "application/sounder"
            Case "sea"                                      ' application/sea 
                Return "application/sea"
            Case "set"                                      ' application/set 
                Return "application/set"
            Case "sgm", "sgml"                              ' text/sgml 
                Return "text/sgml"
            Case "shtml"                                    ' text/html 
                Return "text/html"
            Case "sid"                                      ' audio/x-psid 
                Return "audio/x-psid"
            Case "skd"                                      ' application/x-koan 
                Return "application/x-koan"
            Case "skm"                                      ' application/x-koan 
                Return "application/x-koan"
            Case "skp"                                      ' application/x-koan
                Return "application/x-koan"
            Case "skt"                                      ' application/x-koan 
                ' "skd", "skm", "skp" and "skt" return one string through four Cases. "sk" on its
                ' own, or any other "sk" extension, is not listed and reaches Case Else.
                Return "application/x-koan"
            Case "sl"                                       ' application/x-seelogo 
                Return "application/x-seelogo"
            Case "smi", "smil"                              ' application/smil 
                Return "application/smil"
            Case "snd"                                      ' audio/basic 
                Return "audio/basic"
            Case "sol"                                      ' application/solids 
                Return "application/solids"
            Case "spr", "sprite"                            ' application/x-sprite 
                ' "spr" and "sprite" share this Case. A key such as "sprites" equals neither label
                ' and reaches Case Else.
                Return "application/x-sprite"
            Case "ssi"                                      ' text/x-server-parsed-html 
                Return "text/x-server-parsed-html"
            Case "ssm"                                      ' application/streamingmedia 
                Return "application/streamingmedia"
            Case "sst"                                      ' application/vnd.ms-pki.certstore 
                Return "application/vnd.ms-pki.certstore"
            Case "step", "stp"                              ' application/step 
                ' "step" and "stp" share this type. Both spellings are listed because Select Case
                ' does not treat the shorter one as a prefix of the longer.
                Return "application/step"
            Case "sv4cpio"                                  ' application/x-sv4cpio 
                Return "application/x-sv4cpio"
            Case "svf"                                      ' image/x-dwg 
                Return "image/x-dwg"
            Case "svr"                                      ' application/x-world 
                Return "application/x-world"

            Case "t"                                        ' application/x-troff 
                Return "application/x-troff"
            Case "tar"                                      ' application/tar 
                ' "tar" returns "application/x-tar". "tgz" has a separate Case with a different
                ' compressed type, and "gz" has another, so which one a compressed archive gets
                ' depends on the key the helper produces for its name.
                Return "application/x-tar"
            Case "tcl"                                      ' application/x-tcl 
                Return "application/x-tcl"
            Case "tex"                                      ' application/x-tex 
                Return "application/x-tex"
            Case "texi"                                     ' application/x-texinfo 
                Return "application/x-texinfo"
            Case "texinfo"                                  ' application/x-texinfo 
                ' "texi" and "texinfo" return the same string. "tex" returns a different one, even
                ' though both longer keys start with "tex".
                Return "application/x-texinfo"
            Case "tgz"                                      ' application/x-compressed 
                Return "application/x-compressed"
            Case "tif"                                      ' image/tiff 
                Return "image/tiff"
            Case "tiff"                                     ' image/tiff 
                ' "tif" and "tiff" give "image/tiff" through separate Cases. "TIFF" in any mix of
                ' letter case lowers to "tiff", so one lower-case label covers every
                ' capitalisation.
                Return "image/tiff"
            Case "tr"                                       ' application/x-troff 
                ' "t", "tr" and "roff" return "application/x-troff", while "man", "me" and "ms"
                ' return three longer troff strings. The one-letter key "t" is matched only when
                ' the whole extension is that letter.
                Return "application/x-troff"
            Case "trm"                                      ' application/x-msterminal 
                Return "application/x-msterminal"
            Case "tsv"                                      ' text/tab-separated-values 
                Return "text/tab-separated-values"
            ' Many source-code and plain-text extensions share this one type. Before adding a
            ' label here, check that it is not already listed above, because the earlier case
            ' would win. "c", "h" and "bas" sit in their own earlier cases with this same
            ' type, while "basic" appears only here.
            Case "txt", "c++", "cc", "conf", "cpp", "cxx", "def", "f", "f77", "f90", "for", "g", "hh", "idc", "jav", "java", "list", "log", "lst", "m", "mar", "pl", "sdml", "text", "vb", "basic" ' text/plain

                ' Twenty-six labels share this one Return, the largest group in the Select. A name
                ' ending ".TXT" lowers to "txt" and lands here. Because "c++" is listed, a ".C++"
                ' extension keeps its plus signs and matches, and "f77" and "f90" show that digits
                ' are matched literally too.
                Return "text/plain"
            Case "talk"                                     ' text/x-speech '
                Return "text/x-speech"
            Case "tbk"                                      ' application/toolbook 
                Return "application/toolbook"
            Case "tcsh"                                     ' text/x-script.tcsh 
                Return "text/x-script.tcsh"
            Case "tsi"                                      ' audio/tsp-audio 
                Return "audio/tsp-audio"
            Case "tsp"                                      ' audio/tsplayer 
                ' "tsi" and "tsp" return two different audio strings, while "tsv", a few Cases
                ' earlier, returns a tab-separated text type.
                Return "audio/tsplayer"

            Case "uls"                                      ' text/iuls 
                Return "text/iuls"
            Case "ustar"                                    ' application/x-ustar 
                Return "application/x-ustar"
            Case "uil"                                      ' text/x-uil 
                Return "text/x-uil"
            Case "uni", "unis"                              ' text/uri-list 
                ' "uni" and "unis" share this Case, and "uri" and "uris" return the same string
                ' from a second Case two entries later. That gives four labels across two Cases
                ' with the URI-list type.
                Return "text/uri-list"
            Case "unv"                                      ' application/i-deas 
                Return "application/i-deas"
            Case "uri", "uris"                              ' text/uri-list 
                Return "text/uri-list"
            Case "uu"                                       ' text/x-uuencode 
                Return "text/x-uuencode"
            Case "uue"                                      ' text/x-uuencode 
                Return "text/x-uuencode"

            Case "vcf"                                      ' text/x-vcard 
                ' "vcf" returns a contact-card text type and "vcs" a calendar one. "ics" and "ifb"
                ' near the end return "text/calendar", which is a different string from the one
                ' "vcs" gets.
                Return "text/x-vcard"
            Case "vrml", "wrl"                              ' x-world/x-vrml 
                Return "x-world/x-vrml"
            Case "vcd"                                      ' application/x-cdlink 
                Return "application/x-cdlink"
            Case "vcs"                                      ' text/x-vCalendar 
                Return "text/x-vCalendar"
            Case "vda"                                      ' application/vda 
                Return "application/vda"
            Case "vdo"                                      ' video/vdo 
                Return "video/vdo"
            Case "vew"                                      ' application/groupwise 
                Return "application/groupwise"
            Case "viv"                                      ' video/vivo 
                Return "video/vivo"
            Case "vivo"                                     ' video/vivo 
                Return "video/vivo"
            Case "vmd"                                      ' application/vocaltec-media-desc 
                Return "application/vocaltec-media-desc"
            Case "vmf"                                      ' application/vocaltec-media-file 
                Return "application/vocaltec-media-file"
            Case "voc"                                      ' audio/voc 
                Return "audio/voc"
            Case "vos"                                      ' video/vosaic 
                Return "video/vosaic"
            Case "vox"                                      ' audio/voxware 
                Return "audio/voxware"
            Case "vqe"                                      ' audio/x-twinvq-plugin 
                ' "vqe" and "vql" return the plugin audio string, while "vqf" between them returns
                ' the shorter string without "-plugin".
                Return "audio/x-twinvq-plugin"
            Case "vqf"                                      ' audio/x-twinvq 
                Return "audio/x-twinvq"
            Case "vql"                                      ' audio/x-twinvq-plugin 
                Return "audio/x-twinvq-plugin"
            Case "vrt"                                      ' x-world/x-vrt 
                Return "x-world/x-vrt"
            Case "vsd"                                      ' application/x-visio 
                Return "application/x-visio"
            Case "vst"                                      ' application/x-visio 
                Return "application/x-visio"
            Case "vsw"                                      ' application/x-visio 
                ' "vsd", "vst" and "vsw" are three Cases with one result. A key such as "vsdx" is
                ' not among them and falls to Case Else.
                Return "application/x-visio"

            Case "wav"                                      ' audio/x-wav 
                Return "audio/x-wav"
            Case "wcm"                                      ' application/vnd.ms-works 
                Return "application/vnd.ms-works"
            Case "wdb"                                      ' application/vnd.ms-works 
                Return "application/vnd.ms-works"
            Case "wks"                                      ' application/vnd.ms-works 
                Return "application/vnd.ms-works"
            Case "wmf"                                      ' application/x-msmetafile 
                Return "application/x-msmetafile"
            Case "wps"                                      ' application/vnd.ms-works 
                ' "wcm", "wdb", "wks" and "wps" return the same string from four Cases spread
                ' through the w group, with "wmf" and others between them. Finding all four when
                ' this type changes means searching by the type string.
                Return "application/vnd.ms-works"
            Case "wri"                                      ' application/x-mswrite 
                Return "application/x-mswrite"
            Case "wrz"                                      ' x-world/x-vrml 
                Return "x-world/x-vrml"
            Case "w60"                                      ' application/wordperfect6.0 
                Return "application/wordperfect6.0"
            Case "w61"                                      ' application/wordperfect6.1 
                Return "application/wordperfect6.1"
            Case "w6w"                                      ' application/msword '
                ' "w6w", "wiz" and "word" return "application/msword", the same as "doc" and "dot"
                ' earlier. "w60" and "w61" just above return version-specific strings instead.
                Return "application/msword"
            Case "wb1"                                      ' application/x-qpro 
                Return "application/x-qpro"
            Case "wbmp"                                     ' image/vnd.wap.wbmp 
                Return "image/vnd.wap.wbmp"
            Case "web"                                      ' application/vnd.xara 
                Return "application/vnd.xara"
            Case "wiz"                                      ' application/msword 
                Return "application/msword"
            Case "wk1"                                      ' application/x-123 
                Return "application/x-123"
            Case "wml"                                      ' text/vnd.wap.wml 
                Return "text/vnd.wap.wml"
            Case "wmlc"                                     ' application/vnd.wap.wmlc 
                Return "application/vnd.wap.wmlc"
            Case "wmls"                                     ' text/vnd.wap.wmlscript 
                Return "text/vnd.wap.wmlscript"
            Case "wmlsc"                                    ' application/vnd.wap.wmlscriptc 
                Return "application/vnd.wap.wmlscriptc"
            Case "word"                                     ' application/msword 
                Return "application/msword"
            Case "wp"                                       ' application/wordperfect 
                Return "application/wordperfect"
            Case "wp5"                                      ' application/wordperfect 
                Return "application/wordperfect"
            Case "wp6"                                      ' application/wordperfect 
                Return "application/wordperfect"
            Case "wpd"                                      ' application/wordperfect 
                ' "wp", "wp5", "wp6" and "wpd" return the same string. "w60" and "w61" differ from
                ' "wp6" only in their second character, yet return other strings.
                Return "application/wordperfect"
            Case "wq1"                                      ' application/x-lotus 
                Return "application/x-lotus"
            Case "wsc"                                      ' text/scriplet 
                Return "text/scriplet"
            Case "wsrc"                                     ' application/x-wais-source 
                Return "application/x-wais-source"
            Case "wtk"                                      ' application/x-wintalk 
                Return "application/x-wintalk"

            Case "xaf"                                      ' x-world/x-vrml 
                Return "x-world/x-vrml"
            Case "xbm"                                      ' image/x-xbitmap 
                Return "image/x-xbitmap"
            ' These six labels and "xl", "xlb", "xld", "xlk", "xll" and "xlv" below all give
            ' the same type. The Office Open XML and macro-enabled Excel extensions are
            ' matched separately near the end.
            Case "xla", "xlc", "xlm", "xls", "xlt", "xlw"   ' application/vnd.ms-excel 
                Return "application/vnd.ms-excel"
            Case "xof"                                      ' x-world/x-vrml 
                Return "x-world/x-vrml"
            Case "xpm"                                      ' image/x-xpixmap 
                Return "image/x-xpixmap"
            Case "xwd"                                      ' image/x-xwindowdump 
                Return "image/x-xwindowdump"
            Case "xdr"                                      ' video/x-amt-demorun 
                Return "video/x-amt-demorun"
            Case "xgz"                                      ' xgl/drawing 
                ' "xgz" and "xmz" below both use the "xgl" top-level part with different subtypes.
                ' Like every Return, the string is handed back without change.
                Return "xgl/drawing"
            Case "xif"                                      ' image/vnd.xiff 
                Return "image/vnd.xiff"
            Case "xl"                                       ' application/vnd.ms-excel 
                Return "application/vnd.ms-excel"
            Case "xlb"                                      ' application/vnd.ms-excel 
                Return "application/vnd.ms-excel"
            Case "xld", "xlk", "xll"                        ' application/vnd.ms-excel 
                Return "application/vnd.ms-excel"
            Case "xlv"                                      ' application/vnd.ms-excel 
                Return "application/vnd.ms-excel"
            Case "xm"                                       ' audio/xm 
                Return "audio/xm"
            Case "xml"                                      ' text/xml 
                ' "xml" and "rss" share "text/xml". A key such as "docx" is not matched here
                ' because it differs from "xml", and it reaches its own Case near the end.
                Return "text/xml"
            Case "xmz"                                      ' xgl/movie 
                Return "xgl/movie"
            Case "xpix"                                     ' application/x-vnd.ls-xpix 
                Return "application/x-vnd.ls-xpix"
            ' The hyphen stays in the key, so this label only matches an extension spelled
            ' exactly "x-png", never "png", which has its own case.
            Case "x-png"                                    ' image/png
                Return "image/png"
            Case "xsr"                                      ' video/x-amt-showrun 
                ' "xdr" and "xsr" return two different video strings. Many Cases separate them,
                ' but order has no effect because no other label equals either key.
                Return "video/x-amt-showrun"

            Case "xyz"                                      ' chemical/x-pdb 
                ' "xyz" and "pdb" return "chemical/x-pdb" through separate Cases in the x and p
                ' groups.
                Return "chemical/x-pdb"

            Case "z"                                        ' application/x-compress 
                ' Lower-casing means ".Z" and ".z" both give the key "z" and land here. "zip" and
                ' "zsh" start with "z" but match only their own labels.
                Return "application/x-compress"
            Case "zip"                                      ' application/zip 
                ' "7z", further down, returns its own archive type, and "gz", "tgz" and "bz2" each
                ' have their own Cases. Archive formats are therefore told apart only by their
                ' extension.
                Return "application/zip"
            Case "zsh"                                      ' text/x-script.zsh 
                Return "text/x-script.zsh"
            ' These OpenDocument cases come after the "z" entries, so the grouping is not
            ' strictly alphabetical. Order only changes a result when the same label appears
            ' twice.
            Case "odt"                                      ' application/vnd.oasis.opendocument.text 
                Return "application/vnd.oasis.opendocument.text"
            Case "ott"                                      ' application/vnd.oasis.opendocument.text-template 
                ' "odt" and "ott" differ in their second letter and return the text type and its
                ' template variant. The same pairing is used for "odp"/"otp", "ods"/"ots",
                ' "odc"/"otc", "odi"/"oti" and "odf"/"otf", while "odg", "odm" and "oth" have no
                ' partner.
                Return "application/vnd.oasis.opendocument.text-template"
            Case "odg"                                      ' application/vnd.oasis.opendocument.graphics 
                Return "application/vnd.oasis.opendocument.graphics"
            Case "odp"                                      ' application/vnd.oasis.opendocument.presentation 
                Return "application/vnd.oasis.opendocument.presentation"
            Case "otp"                                      ' application/vnd.oasis.opendocument.presentation-template 
                Return "application/vnd.oasis.opendocument.presentation-template"
            Case "ods"                                      ' application/vnd.oasis.opendocument.spreadsheet 
                Return "application/vnd.oasis.opendocument.spreadsheet"
            Case "ots"                                      ' application/vnd.oasis.opendocument.spreadsheet-template 
                Return "application/vnd.oasis.opendocument.spreadsheet-template"

            Case "odc"                                      ' application/vnd.oasis.opendocument.chart 
                Return "application/vnd.oasis.opendocument.chart"
            Case "otc"                                      ' application/vnd.oasis.opendocument.chart-template 
                Return "application/vnd.oasis.opendocument.chart-template"
            Case "odi"                                      ' application/vnd.oasis.opendocument.image 
                Return "application/vnd.oasis.opendocument.image"
            Case "oti"                                      ' application/vnd.oasis.opendocument.image-template 
                Return "application/vnd.oasis.opendocument.image-template"

            Case "odf"                                      ' application/vnd.oasis.opendocument.formula 
                Return "application/vnd.oasis.opendocument.formula"
            Case "otf"                                      ' application/vnd.oasis.opendocument.formula-template 
                Return "application/vnd.oasis.opendocument.formula-template"

            Case "odm"                                      ' application/vnd.oasis.opendocument.text-master 
                Return "application/vnd.oasis.opendocument.text-master"
            Case "oth"                                      ' application/vnd.oasis.opendocument.text-web 
                ' These two close the block of fifteen OpenDocument labels that begins at "odt",
                ' and each of the fifteen returns a distinct string.
                Return "application/vnd.oasis.opendocument.text-web"

            ' A label may begin with a digit, and "7z" is matched as the plain two-character
            ' string.
            Case "7z"                                       ' application/x-7z-compressed
                Return "application/x-7z-compressed"

            ' Each macro-enabled Office extension from here on gets its own type, separate
            ' from the matching "x" form. Merging a macro-enabled label into the Case of its
            ' "x" form would change the type it returns.
            Case "docm"
                Return "application/vnd.ms-word.document.macroEnabled"
            Case "docx"                                     ' application/vnd.openxmlformats-officedocument.wordprocessingml.document
                ' "docx" returns the long wordprocessing type, while "doc" earlier returns
                ' "application/msword". A name ending ".DOCX" lowers to "docx" and reaches only
                ' this Case, never the "doc" one.
                Return "application/vnd.openxmlformats-officedocument.wordprocessingml.document"
            Case "dotm"
                Return "application/vnd.ms-word.template.macroEnabled"
            Case "dotx"                                     ' application/vnd.openxmlformats-officedocument.wordprocessingml.template
                Return "application/vnd.openxmlformats-officedocument.wordprocessingml.template"

            Case "potm"
                Return "application/vnd.ms-powerpoint.template.macroEnabled"
            Case "potx"                                     ' application/vnd.openxmlformats-officedocument.presentationml.template
                Return "application/vnd.openxmlformats-officedocument.presentationml.template"
            Case "ppam"
                ' "ppam", "ppsm", "pptm" and "potm" each return a different macro-enabled string,
                ' and "ppsx", "pptx" and "potx" each return a different string without macros.
                ' Seven Cases give seven results.
                Return "application/vnd.ms-powerpoint.addin.macroEnabled"
            Case "ppsm"
                Return "application/vnd.ms-powerpoint.slideshow.macroEnabled"
            Case "ppsx"                                     ' application/vnd.openxmlformats-officedocument.presentationml.slideshow
                Return "application/vnd.openxmlformats-officedocument.presentationml.slideshow"
            Case "pptm"
                Return "application/vnd.ms-powerpoint.presentation.macroEnabled"
            Case "pptx"                                     ' application/vnd.openxmlformats-officedocument.presentationml.presentation
                Return "application/vnd.openxmlformats-officedocument.presentationml.presentation"

            Case "xlam"
                Return "application/vnd.ms-excel.addin.macroEnabled"
            Case "xlsb"
                ' The string returned for "xlsb" contains "macroEnabled", although no "x"
                ' counterpart for it is listed here. It is reached only by the exact key "xlsb".
                Return "application/vnd.ms-excel.sheet.binary.macroEnabled"
            Case "xlsm"
                Return "application/vnd.ms-excel.sheet.macroEnabled"
            Case "xlsx"                                     ' application/vnd.openxmlformats-officedocument.spreadsheetml.sheet
                Return "application/vnd.openxmlformats-officedocument.spreadsheetml.sheet"
            Case "xltm"
                Return "application/vnd.ms-excel.template.macroEnabled"
            Case "xltx"                                     ' application/vnd.openxmlformats-officedocument.spreadsheetml.template
                ' "xltx" and "xltm" return template strings that are distinct from the result for
                ' "xlt" in the earlier spreadsheet group.
                Return "application/vnd.openxmlformats-officedocument.spreadsheetml.template"

            Case "ics"                                      ' text/calendar 
                ' "ics" and "ifb" return "text/calendar" through separate Cases. As with the other
                ' text types, no parameter is attached to the returned string.
                Return "text/calendar"
            Case "ifb"                                      ' text/calendar 
                Return "text/calendar"
            ' Since only the name is looked at, every file whose key comes out as "asc" or
            ' "gpg" gets this type whatever it contains.
            Case "asc"                                      ' application/pgp-encrypted 
                Return "application/pgp-encrypted"
            Case "gpg"                                      ' application/pgp-encrypted 
                Return "application/pgp-encrypted"
            Case "sig"                                      ' application/pgp-signature 
                ' "sig" is the only label in the Select that returns "application/pgp-signature".
                Return "application/pgp-signature"
            ' Reached for every extension not listed, including an empty one from a name
            ' without an extension. The result is the generic binary type, so an attachment
            ' always gets a content type string.
            Case Else
                Return "application/octet-stream"           ' the default... 
        End Select
    End Function

End Class
