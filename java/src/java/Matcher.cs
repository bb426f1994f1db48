/*
 * Gives C# access to a Java regex matcher whose state lives on the Java side. The wrapper adds no
 * fields: every method forwards through a handle resolved once in the static constructor, and the
 * Java matcher keeps the current match, search position and region between calls. A match must be
 * made by matches, lookingAt or find before group, start or end are read. Calls to reset, region
 * or usePattern discard it. Methods that Java declares as returning this matcher give back a new
 * C# wrapper around the same Java object, so calls can be chained.
 */
using Caffeine;
using Caffeine.Jni;

namespace java
{
    namespace util
    {
        namespace regex
        {
            public sealed class Matcher : java.lang.Object, java.util.regex.MatchResult
            {
                private static readonly JClass clazz;
                private static readonly JMethod group_mid0, group_mid1, group_mid2;
                private static readonly JMethod matches_mid3;
                private static readonly JMethod quoteReplacement_mid4;
                private static readonly JMethod replaceAll_mid5;
                private static readonly JMethod replaceFirst_mid6;
                private static readonly JMethod find_mid7, find_mid8;
                private static readonly JMethod start_mid9, start_mid10;
                private static readonly JMethod reset_mid11, reset_mid12;
                private static readonly JMethod appendReplacement_mid13;
                private static readonly JMethod appendTail_mid14;
                private static readonly JMethod region_mid15;
                private static readonly JMethod end_mid16, end_mid17;
                private static readonly JMethod pattern_mid18;
                private static readonly JMethod hitEnd_mid19;
                private static readonly JMethod groupCount_mid20;
                private static readonly JMethod hasAnchoringBounds_mid21;
                private static readonly JMethod hasTransparentBounds_mid22;
                private static readonly JMethod lookingAt_mid23;
                private static readonly JMethod regionEnd_mid24;
                private static readonly JMethod regionStart_mid25;
                private static readonly JMethod requireEnd_mid26;
                private static readonly JMethod toMatchResult_mid27;
                private static readonly JMethod useAnchoringBounds_mid28;
                private static readonly JMethod usePattern_mid29;
                private static readonly JMethod useTransparentBounds_mid30;
                private static readonly JMethod toString_mid31;
                
                static Matcher()
                {
                    clazz = JClass.ForName("java/util/regex/Matcher");
                    group_mid0 = clazz.GetMethod("group", "(Ljava/lang/String;)Ljava/lang/String;");
                    group_mid1 = clazz.GetMethod("group", "(I)Ljava/lang/String;");
                    group_mid2 = clazz.GetMethod("group", "()Ljava/lang/String;");
                    matches_mid3 = clazz.GetMethod("matches", "()Z");
                    // quoteReplacement is static in Java, so it is resolved with the static lookup
                    // and later called without an instance.
                    quoteReplacement_mid4 = clazz.GetStaticMethod("quoteReplacement", "(Ljava/lang/String;)Ljava/lang/String;");
                    replaceAll_mid5 = clazz.GetMethod("replaceAll", "(Ljava/lang/String;)Ljava/lang/String;");
                    replaceFirst_mid6 = clazz.GetMethod("replaceFirst", "(Ljava/lang/String;)Ljava/lang/String;");
                    find_mid7 = clazz.GetMethod("find", "()Z");
                    find_mid8 = clazz.GetMethod("find", "(I)Z");
                    start_mid9 = clazz.GetMethod("start", "()I");
                    start_mid10 = clazz.GetMethod("start", "(I)I");
                    reset_mid11 = clazz.GetMethod("reset", "(Ljava/lang/CharSequence;)Ljava/util/regex/Matcher;");
                    reset_mid12 = clazz.GetMethod("reset", "()Ljava/util/regex/Matcher;");
                    appendReplacement_mid13 = clazz.GetMethod("appendReplacement", "(Ljava/lang/StringBuffer;Ljava/lang/String;)Ljava/util/regex/Matcher;");
                    appendTail_mid14 = clazz.GetMethod("appendTail", "(Ljava/lang/StringBuffer;)Ljava/lang/StringBuffer;");
                    region_mid15 = clazz.GetMethod("region", "(II)Ljava/util/regex/Matcher;");
                    end_mid16 = clazz.GetMethod("end", "(I)I");
                    end_mid17 = clazz.GetMethod("end", "()I");
                    pattern_mid18 = clazz.GetMethod("pattern", "()Ljava/util/regex/Pattern;");
                    hitEnd_mid19 = clazz.GetMethod("hitEnd", "()Z");
                    groupCount_mid20 = clazz.GetMethod("groupCount", "()I");
                    hasAnchoringBounds_mid21 = clazz.GetMethod("hasAnchoringBounds", "()Z");
                    hasTransparentBounds_mid22 = clazz.GetMethod("hasTransparentBounds", "()Z");
                    lookingAt_mid23 = clazz.GetMethod("lookingAt", "()Z");
                    regionEnd_mid24 = clazz.GetMethod("regionEnd", "()I");
                    regionStart_mid25 = clazz.GetMethod("regionStart", "()I");
                    requireEnd_mid26 = clazz.GetMethod("requireEnd", "()Z");
                    toMatchResult_mid27 = clazz.GetMethod("toMatchResult", "()Ljava/util/regex/MatchResult;");
                    useAnchoringBounds_mid28 = clazz.GetMethod("useAnchoringBounds", "(Z)Ljava/util/regex/Matcher;");
                    usePattern_mid29 = clazz.GetMethod("usePattern", "(Ljava/util/regex/Pattern;)Ljava/util/regex/Matcher;");
                    useTransparentBounds_mid30 = clazz.GetMethod("useTransparentBounds", "(Z)Ljava/util/regex/Matcher;");
                    toString_mid31 = clazz.GetMethod("toString", "()Ljava/lang/String;");
                    return;
                }
                
                /// <summary>
                /// No Java constructor handle is resolved for this class, because Java matchers
                /// come from a pattern. Wrappers normally come from the JObject constructor around
                /// an existing matcher.
                /// </summary>
                protected Matcher(JConstructor ctr, params object[] args) : base(ctr, args)
                {
                    return;
                }
                
                /// <summary>
                /// Wraps an existing Java matcher, as the chaining methods below do with the
                /// reference Java returns.
                /// </summary>
                public Matcher(JObject other) : base(other)
                {
                    return;
                }
                public static JClass JClass
                {
                    get
                    {
                        return clazz;
                    }
                }
                
                /// <summary>
                /// Looks up a named group of the pattern, such as year in (?&lt;year&gt;\d{4}).
                /// Java throws if the pattern has no group of that name, and returns null if the
                /// group took no part in the match.
                /// </summary>
                public java.lang.String group(java.lang.String arg0)
                {
                    JMethod _method = group_mid0;
                    java.util.regex.Matcher _this = this;
                    java.lang.String _ret;
                    object[] _args = new object[1];
                    _args[0] = arg0;
                    JObject _obj = _method.CallObject(_this, _args);
                    // A Java null stays null here instead of becoming a wrapper around nothing.
                    _ret = _obj == null ? null : new java.lang.String(_obj);
                    return _ret;
                }
                
                /// <summary>
                /// Group 0 is the whole match, and valid indexes run from 0 to groupCount(). A
                /// group that took no part in the match yields a Java null, which comes back as
                /// null.
                /// </summary>
                public java.lang.String group(int arg0)
                {
                    JMethod _method = group_mid1;
                    java.util.regex.Matcher _this = this;
                    java.lang.String _ret;
                    object[] _args = new object[1];
                    _args[0] = arg0;
                    JObject _obj = _method.CallObject(_this, _args);
                    _ret = _obj == null ? null : new java.lang.String(_obj);
                    return _ret;
                }
                
                /// <summary>
                /// Returns the whole last match, the same as group(0). Group 0 takes part in every
                /// successful match, and Java throws when no match has been made.
                /// </summary>
                public java.lang.String group()
                {
                    java.lang.String _ret = new java.lang.String(group_mid2.CallObject(this));
                    return _ret;
                }
                
                /// <summary>
                /// Succeeds only when the whole region matches: pattern a+ matches aaa but not aab.
                /// On success, group, start and end describe the match.
                /// </summary>
                public bool matches()
                {
                    bool _ret = matches_mid3.CallBoolean(this);
                    return _ret;
                }
                
                /// <summary>
                /// Escapes backslashes and dollar signs so the string is used literally as a
                /// replacement. For example, $1 becomes \$1 and is then inserted as the two
                /// characters $1 instead of group 1.
                /// </summary>
                public static java.lang.String quoteReplacement(java.lang.String arg0)
                {
                    JMethod _method = quoteReplacement_mid4;
                    java.lang.String _ret;
                    object[] _args = new object[1];
                    _args[0] = arg0;
                    _ret = new java.lang.String(_method.CallObject((JObject) null, _args));
                    return _ret;
                }
                
                /// <summary>
                /// Java resets the matcher first and scans the whole input, so earlier find
                /// progress is ignored. In the replacement, $n and ${name} insert groups. Pattern b
                /// on abcb with replacement X gives aXcX.
                /// </summary>
                public java.lang.String replaceAll(java.lang.String arg0)
                {
                    JMethod _method = replaceAll_mid5;
                    java.util.regex.Matcher _this = this;
                    java.lang.String _ret;
                    object[] _args = new object[1];
                    _args[0] = arg0;
                    _ret = new java.lang.String(_method.CallObject(_this, _args));
                    return _ret;
                }
                
                /// <summary>
                /// This also resets first, then replaces only the first match: pattern b on abcb
                /// with X gives aXcb.
                /// </summary>
                public java.lang.String replaceFirst(java.lang.String arg0)
                {
                    JMethod _method = replaceFirst_mid6;
                    java.util.regex.Matcher _this = this;
                    java.lang.String _ret;
                    object[] _args = new object[1];
                    _args[0] = arg0;
                    _ret = new java.lang.String(_method.CallObject(_this, _args));
                    return _ret;
                }
                
                /// <summary>
                /// Searches on from the end of the previous match, or from the start of the region
                /// after a reset. Pattern bc on abcabc: the first call finds start 1 and end 3, the
                /// second start 4 and end 6, and the third returns false.
                /// </summary>
                public bool find()
                {
                    bool _ret = find_mid7.CallBoolean(this);
                    return _ret;
                }
                
                /// <summary>
                /// Resets the matcher and searches from the given index of the whole input,
                /// ignoring any region set before. Java throws for an index below 0 or past the
                /// input length.
                /// </summary>
                public bool find(int arg0)
                {
                    JMethod _method = find_mid8;
                    java.util.regex.Matcher _this = this;
                    bool _ret;
                    object[] _args = new object[1];
                    _args[0] = arg0;
                    _ret = _method.CallBoolean(_this, _args);
                    return _ret;
                }
                
                /// <summary>
                /// Index of the first character of the last match. Java throws if no match has been
                /// made.
                /// </summary>
                public int start()
                {
                    int _ret = start_mid9.CallInt(this);
                    return _ret;
                }
                
                /// <summary>
                /// Start of the given group in the last match, or -1 when that group took no part.
                /// For pattern a(b)? on ac, start(1) is -1.
                /// </summary>
                public int start(int arg0)
                {
                    JMethod _method = start_mid10;
                    java.util.regex.Matcher _this = this;
                    int _ret;
                    object[] _args = new object[1];
                    _args[0] = arg0;
                    _ret = _method.CallInt(_this, _args);
                    return _ret;
                }
                
                /// <summary>
                /// Swaps in a new input and clears the match state, region and append position, so
                /// one matcher can scan several strings.
                /// </summary>
                public java.util.regex.Matcher reset(java.lang.CharSequence arg0)
                {
                    JMethod _method = reset_mid11;
                    java.util.regex.Matcher _this = this;
                    java.util.regex.Matcher _ret;
                    object[] _args = new object[1];
                    _args[0] = arg0;
                    _ret = new java.util.regex.Matcher(_method.CallObject(_this, _args));
                    return _ret;
                }
                
                /// <summary>
                /// Keeps the input but clears the match state and region, so the next find starts
                /// at index 0.
                /// </summary>
                public java.util.regex.Matcher reset()
                {
                    java.util.regex.Matcher _ret = new java.util.regex.Matcher(reset_mid12.CallObject(this));
                    return _ret;
                }
                
                /// <summary>
                /// Used in a loop with find. It appends the input from the previous append position
                /// up to this match, then the replacement with groups filled in; after the loop,
                /// appendTail adds the rest. Pattern \d on a1b2 with replacement # builds a# and
                /// then a#b#, and appendTail adds nothing more.
                /// </summary>
                public java.util.regex.Matcher appendReplacement(java.lang.StringBuffer arg0, java.lang.String arg1)
                {
                    JMethod _method = appendReplacement_mid13;
                    java.util.regex.Matcher _this = this;
                    java.util.regex.Matcher _ret;
                    object[] _args = new object[2];
                    _args[0] = arg0;
                    _args[1] = arg1;
                    _ret = new java.util.regex.Matcher(_method.CallObject(_this, _args));
                    return _ret;
                }
                
                /// <summary>
                /// Copies the input from the end of the last appendReplacement to the end of the
                /// input, and returns the same buffer in a new wrapper.
                /// </summary>
                public java.lang.StringBuffer appendTail(java.lang.StringBuffer arg0)
                {
                    JMethod _method = appendTail_mid14;
                    java.util.regex.Matcher _this = this;
                    java.lang.StringBuffer _ret;
                    object[] _args = new object[1];
                    _args[0] = arg0;
                    _ret = new java.lang.StringBuffer(_method.CallObject(_this, _args));
                    return _ret;
                }
                
                /// <summary>
                /// Limits matching to the range from start (inclusive) to end (exclusive) and
                /// resets the matcher. On abcdef, region(2, 5) confines matching to cde. Java
                /// throws if start exceeds end or if either lies outside the input.
                /// </summary>
                public java.util.regex.Matcher region(int arg0, int arg1)
                {
                    JMethod _method = region_mid15;
                    java.util.regex.Matcher _this = this;
                    java.util.regex.Matcher _ret;
                    object[] _args = new object[2];
                    _args[0] = arg0;
                    _args[1] = arg1;
                    _ret = new java.util.regex.Matcher(_method.CallObject(_this, _args));
                    return _ret;
                }
                
                /// <summary>
                /// End of the given group, meaning the index just past its last character, or -1 if
                /// the group took no part.
                /// </summary>
                public int end(int arg0)
                {
                    JMethod _method = end_mid16;
                    java.util.regex.Matcher _this = this;
                    int _ret;
                    object[] _args = new object[1];
                    _args[0] = arg0;
                    _ret = _method.CallInt(_this, _args);
                    return _ret;
                }
                
                /// <summary>
                /// Index just past the last match. For bc found at start 1 in abcabc, this is 3.
                /// </summary>
                public int end()
                {
                    int _ret = end_mid17.CallInt(this);
                    return _ret;
                }
                
                public java.util.regex.Pattern pattern()
                {
                    java.util.regex.Pattern _ret = new java.util.regex.Pattern(pattern_mid18.CallObject(this));
                    return _ret;
                }
                
                /// <summary>
                /// True when the last match attempt read up to the end of the input, so more input
                /// could change the result. This is useful for incremental matching.
                /// </summary>
                public bool hitEnd()
                {
                    bool _ret = hitEnd_mid19.CallBoolean(this);
                    return _ret;
                }
                
                /// <summary>
                /// Counts the capturing groups in the pattern without group 0, so a(b)(c) gives 2
                /// and the valid group indexes are 0 to 2. No match is needed first.
                /// </summary>
                public int groupCount()
                {
                    int _ret = groupCount_mid20.CallInt(this);
                    return _ret;
                }
                
                /// <summary>
                /// Anchoring bounds, on by default, make ^ and $ match at the edges of the region.
                /// </summary>
                public bool hasAnchoringBounds()
                {
                    bool _ret = hasAnchoringBounds_mid21.CallBoolean(this);
                    return _ret;
                }
                
                /// <summary>
                /// Transparent bounds, off by default, let lookaround see text outside the region.
                /// </summary>
                public bool hasTransparentBounds()
                {
                    bool _ret = hasTransparentBounds_mid22.CallBoolean(this);
                    return _ret;
                }
                
                /// <summary>
                /// Like matches, but only a prefix of the region has to match: pattern ab on abc
                /// succeeds here and fails with matches.
                /// </summary>
                public bool lookingAt()
                {
                    bool _ret = lookingAt_mid23.CallBoolean(this);
                    return _ret;
                }
                
                /// <summary>
                /// Exclusive end of the region. Without a call to region it is the input length,
                /// and regionStart is then 0.
                /// </summary>
                public int regionEnd()
                {
                    int _ret = regionEnd_mid24.CallInt(this);
                    return _ret;
                }
                
                public int regionStart()
                {
                    int _ret = regionStart_mid25.CallInt(this);
                    return _ret;
                }
                
                /// <summary>
                /// Meaningful after a successful match: it is true when more input could turn the
                /// match into a failure, as with pattern a$ on ba.
                /// </summary>
                public bool requireEnd()
                {
                    bool _ret = requireEnd_mid26.CallBoolean(this);
                    return _ret;
                }
                
                /// <summary>
                /// Captures the current match in an object that later find or reset calls do not
                /// change, wrapped in the generic match-result adapter.
                /// </summary>
                public java.util.regex.MatchResult toMatchResult()
                {
                    java.util.regex.MatchResultJNIImpl _ret = new java.util.regex.MatchResultJNIImpl(toMatchResult_mid27.CallObject(this));
                    return _ret;
                }
                
                public java.util.regex.Matcher useAnchoringBounds(bool arg0)
                {
                    JMethod _method = useAnchoringBounds_mid28;
                    java.util.regex.Matcher _this = this;
                    java.util.regex.Matcher _ret;
                    object[] _args = new object[1];
                    _args[0] = arg0;
                    // The new wrapper refers to this same Java matcher, so the setting and any
                    // chained call act on one object.
                    _ret = new java.util.regex.Matcher(_method.CallObject(_this, _args));
                    return _ret;
                }
                
                /// <summary>
                /// Switches the pattern but keeps the input position and region. Group information
                /// from the last match is lost, and a null pattern makes Java throw.
                /// </summary>
                public java.util.regex.Matcher usePattern(java.util.regex.Pattern arg0)
                {
                    JMethod _method = usePattern_mid29;
                    java.util.regex.Matcher _this = this;
                    java.util.regex.Matcher _ret;
                    object[] _args = new object[1];
                    _args[0] = arg0;
                    _ret = new java.util.regex.Matcher(_method.CallObject(_this, _args));
                    return _ret;
                }
                
                public java.util.regex.Matcher useTransparentBounds(bool arg0)
                {
                    JMethod _method = useTransparentBounds_mid30;
                    java.util.regex.Matcher _this = this;
                    java.util.regex.Matcher _ret;
                    object[] _args = new object[1];
                    _args[0] = arg0;
                    _ret = new java.util.regex.Matcher(_method.CallObject(_this, _args));
                    return _ret;
                }
                
                public override java.lang.String toString()
                {
                    java.lang.String _ret = new java.lang.String(toString_mid31.CallObject(this));
                    return _ret;
                }
            }
        }
    }
}
