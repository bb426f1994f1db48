/*
 * Lets .NET code read and write the CSS property values of a Java object that implements
 * org.w3c.dom.css.CSS2Properties, with every call made through JNI. A static constructor resolves
 * the Java interface once and looks up one method handle per accessor. Each handle is kept in a
 * static readonly field that all wrapper instances share. Every public method invokes its handle
 * on the wrapped object. Getters put the returned Java reference into a fresh java.lang.String
 * wrapper, and setters pass their single argument through and return nothing. Nothing is cached or
 * converted on the .NET side, so every read and write reaches the Java object.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.css
{
    /// <summary>
    /// JNI implementation of the org.w3c.dom.css.CSS2Properties interface.
    /// </summary>
    public sealed class CSS2PropertiesJNIImpl : java.lang.Object, CSS2Properties
    {
        /// <summary>
        /// Handle to the Java interface that every method handle below is resolved against, so it
        /// must be assigned before any of them. It is exposed read-only through the JClass
        /// property, and like every field here it is set once in the static constructor and never
        /// reassigned.
        /// </summary>
        private static readonly JClass clazz;
        /// <summary>
        /// Each handle field is named after the Java method it calls plus a numeric suffix. The
        /// suffixes run from 0 to 243, giving 244 handles, in the order the static constructor
        /// assigns them. That order is not alphabetical and does not keep getter and setter pairs
        /// together. Because the fields are static readonly, they are resolved once when the type
        /// initializes and shared by every wrapper instance. A new accessor therefore needs a field
        /// with an unused suffix, a lookup line in the static constructor and a wrapper method.
        /// </summary>
        private static readonly JMethod getSize_mid0;
        /// <summary>
        /// Setter handles differ from getter handles only in the descriptor they were resolved
        /// with, and each direction of a property is a separate entry. getSize and setSize happen
        /// to be adjacent at 0 and 1, but getTop is 136 and setTop is 35, 101 positions apart.
        /// </summary>
        private static readonly JMethod setSize_mid1;
        private static readonly JMethod getContent_mid2;
        private static readonly JMethod getFont_mid3;
        private static readonly JMethod setFont_mid4;
        private static readonly JMethod getClip_mid5;
        private static readonly JMethod getCursor_mid6;
        private static readonly JMethod getPosition_mid7;
        private static readonly JMethod setPosition_mid8;
        private static readonly JMethod getBackground_mid9;
        private static readonly JMethod getHeight_mid10;
        private static readonly JMethod getWidth_mid11;
        /// <summary>
        /// Indices 0 to 50 mix getters and setters with no fixed pattern, so setBackground lands at
        /// 12 while getBackground is at 9. Later blocks are ordered, and knowing this helps when
        /// looking for a property's other half.
        /// </summary>
        private static readonly JMethod setBackground_mid12;
        private static readonly JMethod setColor_mid13;
        private static readonly JMethod setCursor_mid14;
        private static readonly JMethod getBorder_mid15;
        private static readonly JMethod setBorder_mid16;
        private static readonly JMethod setClip_mid17;
        private static readonly JMethod getColor_mid18;
        private static readonly JMethod setFontFamily_mid19;
        private static readonly JMethod setFontSize_mid20;
        private static readonly JMethod setHeight_mid21;
        private static readonly JMethod setWidth_mid22;
        private static readonly JMethod setMargin_mid23;
        private static readonly JMethod getMargin_mid24;
        private static readonly JMethod getOutline_mid25;
        private static readonly JMethod getDirection_mid26;
        private static readonly JMethod setDirection_mid27;
        private static readonly JMethod getMaxWidth_mid28;
        private static readonly JMethod getMinWidth_mid29;
        private static readonly JMethod getVolume_mid30;
        private static readonly JMethod setVolume_mid31;
        private static readonly JMethod getPitch_mid32;
        private static readonly JMethod setPitch_mid33;
        private static readonly JMethod getPadding_mid34;
        private static readonly JMethod setTop_mid35;
        private static readonly JMethod getLeft_mid36;
        private static readonly JMethod getRight_mid37;
        private static readonly JMethod setLeft_mid38;
        private static readonly JMethod setRight_mid39;
        private static readonly JMethod setContent_mid40;
        private static readonly JMethod getPage_mid41;
        private static readonly JMethod setPage_mid42;
        private static readonly JMethod setMinWidth_mid43;
        private static readonly JMethod setBorderColor_mid44;
        private static readonly JMethod getFontFamily_mid45;
        private static readonly JMethod getFontSize_mid46;
        private static readonly JMethod getBorderColor_mid47;
        private static readonly JMethod setPadding_mid48;
        private static readonly JMethod setMaxWidth_mid49;
        /// <summary>
        /// getBackgroundImage at 50 is the last entry of the unordered block. It sits just before
        /// the alphabetical getter run that starts with getAzimuth, while its setter appears much
        /// later at 148.
        /// </summary>
        private static readonly JMethod getBackgroundImage_mid50;
        /// <summary>
        /// From here to index 144 the getters follow in alphabetical order of property name, from
        /// azimuth to z-index. A new getter placed in this run would shift no existing suffix only
        /// if it is given a fresh number, because suffixes are identifiers and not positions.
        /// </summary>
        private static readonly JMethod getAzimuth_mid51;
        private static readonly JMethod getBackgroundAttachment_mid52;
        private static readonly JMethod getBackgroundColor_mid53;
        private static readonly JMethod getBackgroundPosition_mid54;
        private static readonly JMethod getBackgroundRepeat_mid55;
        private static readonly JMethod getBorderBottom_mid56;
        private static readonly JMethod getBorderBottomColor_mid57;
        private static readonly JMethod getBorderBottomStyle_mid58;
        private static readonly JMethod getBorderBottomWidth_mid59;
        private static readonly JMethod getBorderCollapse_mid60;
        private static readonly JMethod getBorderLeft_mid61;
        private static readonly JMethod getBorderLeftColor_mid62;
        private static readonly JMethod getBorderLeftStyle_mid63;
        private static readonly JMethod getBorderLeftWidth_mid64;
        private static readonly JMethod getBorderRight_mid65;
        private static readonly JMethod getBorderRightColor_mid66;
        private static readonly JMethod getBorderRightStyle_mid67;
        private static readonly JMethod getBorderRightWidth_mid68;
        private static readonly JMethod getBorderSpacing_mid69;
        private static readonly JMethod getBorderTop_mid70;
        private static readonly JMethod getBorderTopColor_mid71;
        private static readonly JMethod getBorderTopStyle_mid72;
        private static readonly JMethod getBorderTopWidth_mid73;
        private static readonly JMethod getBottom_mid74;
        private static readonly JMethod getCaptionSide_mid75;
        private static readonly JMethod getClear_mid76;
        private static readonly JMethod getCounterIncrement_mid77;
        private static readonly JMethod getCounterReset_mid78;
        private static readonly JMethod getCssFloat_mid79;
        private static readonly JMethod getCue_mid80;
        private static readonly JMethod getCueAfter_mid81;
        private static readonly JMethod getCueBefore_mid82;
        private static readonly JMethod getDisplay_mid83;
        private static readonly JMethod getElevation_mid84;
        private static readonly JMethod getEmptyCells_mid85;
        private static readonly JMethod getFontSizeAdjust_mid86;
        private static readonly JMethod getFontStretch_mid87;
        private static readonly JMethod getFontStyle_mid88;
        private static readonly JMethod getFontVariant_mid89;
        private static readonly JMethod getFontWeight_mid90;
        private static readonly JMethod getLetterSpacing_mid91;
        private static readonly JMethod getLineHeight_mid92;
        private static readonly JMethod getListStyle_mid93;
        private static readonly JMethod getListStyleImage_mid94;
        private static readonly JMethod getListStylePosition_mid95;
        private static readonly JMethod getListStyleType_mid96;
        private static readonly JMethod getMarginBottom_mid97;
        private static readonly JMethod getMarginLeft_mid98;
        private static readonly JMethod getMarginRight_mid99;
        private static readonly JMethod getMarginTop_mid100;
        private static readonly JMethod getMarkerOffset_mid101;
        private static readonly JMethod getMarks_mid102;
        private static readonly JMethod getMaxHeight_mid103;
        private static readonly JMethod getMinHeight_mid104;
        private static readonly JMethod getOrphans_mid105;
        private static readonly JMethod getOutlineColor_mid106;
        private static readonly JMethod getOutlineStyle_mid107;
        private static readonly JMethod getOutlineWidth_mid108;
        private static readonly JMethod getOverflow_mid109;
        private static readonly JMethod getPaddingBottom_mid110;
        private static readonly JMethod getPaddingLeft_mid111;
        private static readonly JMethod getPaddingRight_mid112;
        private static readonly JMethod getPaddingTop_mid113;
        private static readonly JMethod getPageBreakAfter_mid114;
        private static readonly JMethod getPageBreakBefore_mid115;
        private static readonly JMethod getPageBreakInside_mid116;
        private static readonly JMethod getPause_mid117;
        private static readonly JMethod getPauseAfter_mid118;
        private static readonly JMethod getPauseBefore_mid119;
        private static readonly JMethod getPitchRange_mid120;
        private static readonly JMethod getPlayDuring_mid121;
        private static readonly JMethod getQuotes_mid122;
        private static readonly JMethod getRichness_mid123;
        private static readonly JMethod getSpeak_mid124;
        private static readonly JMethod getSpeakHeader_mid125;
        private static readonly JMethod getSpeakNumeral_mid126;
        private static readonly JMethod getSpeakPunctuation_mid127;
        private static readonly JMethod getSpeechRate_mid128;
        private static readonly JMethod getStress_mid129;
        private static readonly JMethod getTableLayout_mid130;
        private static readonly JMethod getTextAlign_mid131;
        private static readonly JMethod getTextDecoration_mid132;
        private static readonly JMethod getTextIndent_mid133;
        private static readonly JMethod getTextShadow_mid134;
        private static readonly JMethod getTextTransform_mid135;
        private static readonly JMethod getTop_mid136;
        private static readonly JMethod getUnicodeBidi_mid137;
        private static readonly JMethod getVerticalAlign_mid138;
        private static readonly JMethod getVisibility_mid139;
        private static readonly JMethod getVoiceFamily_mid140;
        private static readonly JMethod getWhiteSpace_mid141;
        private static readonly JMethod getWidows_mid142;
        private static readonly JMethod getWordSpacing_mid143;
        /// <summary>
        /// getZIndex at 144 closes the alphabetical getter run. The setter run that follows uses
        /// the same alphabetical order, so the two runs can be compared side by side.
        /// </summary>
        private static readonly JMethod getZIndex_mid144;
        /// <summary>
        /// Setters from 145 to 241 are alphabetical, like the getters, but the gap between a
        /// property's getter and setter is not fixed. Azimuth is 51 and 145, a difference of 94.
        /// Bottom is 74 and 171, a difference of 97, because setBorderStyle and setBorderWidth are
        /// in this run while their getters are not in the getter run.
        /// </summary>
        private static readonly JMethod setAzimuth_mid145;
        private static readonly JMethod setBackgroundAttachment_mid146;
        private static readonly JMethod setBackgroundColor_mid147;
        private static readonly JMethod setBackgroundImage_mid148;
        private static readonly JMethod setBackgroundPosition_mid149;
        private static readonly JMethod setBackgroundRepeat_mid150;
        private static readonly JMethod setBorderBottom_mid151;
        private static readonly JMethod setBorderBottomColor_mid152;
        private static readonly JMethod setBorderBottomStyle_mid153;
        private static readonly JMethod setBorderBottomWidth_mid154;
        private static readonly JMethod setBorderCollapse_mid155;
        private static readonly JMethod setBorderLeft_mid156;
        private static readonly JMethod setBorderLeftColor_mid157;
        private static readonly JMethod setBorderLeftStyle_mid158;
        private static readonly JMethod setBorderLeftWidth_mid159;
        private static readonly JMethod setBorderRight_mid160;
        private static readonly JMethod setBorderRightColor_mid161;
        private static readonly JMethod setBorderRightStyle_mid162;
        private static readonly JMethod setBorderRightWidth_mid163;
        private static readonly JMethod setBorderSpacing_mid164;
        private static readonly JMethod setBorderStyle_mid165;
        private static readonly JMethod setBorderTop_mid166;
        private static readonly JMethod setBorderTopColor_mid167;
        private static readonly JMethod setBorderTopStyle_mid168;
        private static readonly JMethod setBorderTopWidth_mid169;
        private static readonly JMethod setBorderWidth_mid170;
        private static readonly JMethod setBottom_mid171;
        private static readonly JMethod setCaptionSide_mid172;
        private static readonly JMethod setClear_mid173;
        private static readonly JMethod setCounterIncrement_mid174;
        private static readonly JMethod setCounterReset_mid175;
        private static readonly JMethod setCssFloat_mid176;
        private static readonly JMethod setCue_mid177;
        private static readonly JMethod setCueAfter_mid178;
        private static readonly JMethod setCueBefore_mid179;
        private static readonly JMethod setDisplay_mid180;
        private static readonly JMethod setElevation_mid181;
        private static readonly JMethod setEmptyCells_mid182;
        private static readonly JMethod setFontSizeAdjust_mid183;
        private static readonly JMethod setFontStretch_mid184;
        private static readonly JMethod setFontStyle_mid185;
        private static readonly JMethod setFontVariant_mid186;
        private static readonly JMethod setFontWeight_mid187;
        private static readonly JMethod setLetterSpacing_mid188;
        private static readonly JMethod setLineHeight_mid189;
        private static readonly JMethod setListStyle_mid190;
        private static readonly JMethod setListStyleImage_mid191;
        private static readonly JMethod setListStylePosition_mid192;
        private static readonly JMethod setListStyleType_mid193;
        private static readonly JMethod setMarginBottom_mid194;
        private static readonly JMethod setMarginLeft_mid195;
        private static readonly JMethod setMarginRight_mid196;
        private static readonly JMethod setMarginTop_mid197;
        private static readonly JMethod setMarkerOffset_mid198;
        private static readonly JMethod setMarks_mid199;
        private static readonly JMethod setMaxHeight_mid200;
        private static readonly JMethod setMinHeight_mid201;
        private static readonly JMethod setOrphans_mid202;
        private static readonly JMethod setOutline_mid203;
        private static readonly JMethod setOutlineColor_mid204;
        private static readonly JMethod setOutlineStyle_mid205;
        private static readonly JMethod setOutlineWidth_mid206;
        private static readonly JMethod setOverflow_mid207;
        private static readonly JMethod setPaddingBottom_mid208;
        private static readonly JMethod setPaddingLeft_mid209;
        private static readonly JMethod setPaddingRight_mid210;
        private static readonly JMethod setPaddingTop_mid211;
        private static readonly JMethod setPageBreakAfter_mid212;
        private static readonly JMethod setPageBreakBefore_mid213;
        private static readonly JMethod setPageBreakInside_mid214;
        private static readonly JMethod setPause_mid215;
        private static readonly JMethod setPauseAfter_mid216;
        private static readonly JMethod setPauseBefore_mid217;
        private static readonly JMethod setPitchRange_mid218;
        private static readonly JMethod setPlayDuring_mid219;
        private static readonly JMethod setQuotes_mid220;
        private static readonly JMethod setRichness_mid221;
        private static readonly JMethod setSpeak_mid222;
        private static readonly JMethod setSpeakHeader_mid223;
        private static readonly JMethod setSpeakNumeral_mid224;
        private static readonly JMethod setSpeakPunctuation_mid225;
        private static readonly JMethod setSpeechRate_mid226;
        private static readonly JMethod setStress_mid227;
        private static readonly JMethod setTableLayout_mid228;
        private static readonly JMethod setTextAlign_mid229;
        private static readonly JMethod setTextDecoration_mid230;
        private static readonly JMethod setTextIndent_mid231;
        private static readonly JMethod setTextShadow_mid232;
        private static readonly JMethod setTextTransform_mid233;
        private static readonly JMethod setUnicodeBidi_mid234;
        private static readonly JMethod setVerticalAlign_mid235;
        private static readonly JMethod setVisibility_mid236;
        private static readonly JMethod setVoiceFamily_mid237;
        private static readonly JMethod setWhiteSpace_mid238;
        private static readonly JMethod setWidows_mid239;
        private static readonly JMethod setWordSpacing_mid240;
        /// <summary>
        /// setZIndex at 241 is the last setter. Its getter is at 144, which also gives a difference
        /// of 97, since by this point the setter run has taken in the same two extra border
        /// entries.
        /// </summary>
        private static readonly JMethod setZIndex_mid241;
        /// <summary>
        /// getBorderWidth and getBorderStyle take the two highest suffixes, 242 and 243, after all
        /// setters. Their setters are in the alphabetical setter run at 170 and 165, but these
        /// getters are missing from the alphabetical getter run.
        /// </summary>
        private static readonly JMethod getBorderWidth_mid242;
        private static readonly JMethod getBorderStyle_mid243;

        /// <summary>
        /// Runs once, before the first instance is created or the JClass property is read, so every
        /// handle is ready before any wrapper method can run. If any statement here throws, the
        /// runtime reports a TypeInitializationException on this use and every later use of the
        /// type in the same application domain, and it never retries the lookups.
        /// </summary>
        static CSS2PropertiesJNIImpl()
        {
            // The name uses slashes instead of dots, the internal form JNI expects for class
            // lookups. This line must come before every GetMethod call below, because those calls
            // dereference clazz.
            clazz = JClass.ForName("org/w3c/dom/css/CSS2Properties");
            // A descriptor of ()Ljava/lang/String; means no parameters and a java.lang.String
            // result, and every getter lookup in this constructor uses exactly that form. Both the
            // method name and the descriptor must match the Java declaration character for
            // character for the lookup to find the method.
            getSize_mid0 = clazz.GetMethod("getSize", "()Ljava/lang/String;");
            // (Ljava/lang/String;)V means one String parameter and a void result, the form shared
            // by every setter lookup. The L prefix and the semicolon mark the object type inside
            // the parentheses, and the V after them is the return type.
            setSize_mid1 = clazz.GetMethod("setSize", "(Ljava/lang/String;)V");
            getContent_mid2 = clazz.GetMethod("getContent", "()Ljava/lang/String;");
            getFont_mid3 = clazz.GetMethod("getFont", "()Ljava/lang/String;");
            setFont_mid4 = clazz.GetMethod("setFont", "(Ljava/lang/String;)V");
            getClip_mid5 = clazz.GetMethod("getClip", "()Ljava/lang/String;");
            getCursor_mid6 = clazz.GetMethod("getCursor", "()Ljava/lang/String;");
            getPosition_mid7 = clazz.GetMethod("getPosition", "()Ljava/lang/String;");
            setPosition_mid8 = clazz.GetMethod("setPosition", "(Ljava/lang/String;)V");
            getBackground_mid9 = clazz.GetMethod("getBackground", "()Ljava/lang/String;");
            getHeight_mid10 = clazz.GetMethod("getHeight", "()Ljava/lang/String;");
            getWidth_mid11 = clazz.GetMethod("getWidth", "()Ljava/lang/String;");
            // setBackground is resolved at 12, three places after getBackground. The lookups after
            // clazz depend only on it and not on each other, so their order decides only which
            // failure appears first.
            setBackground_mid12 = clazz.GetMethod("setBackground", "(Ljava/lang/String;)V");
            setColor_mid13 = clazz.GetMethod("setColor", "(Ljava/lang/String;)V");
            setCursor_mid14 = clazz.GetMethod("setCursor", "(Ljava/lang/String;)V");
            getBorder_mid15 = clazz.GetMethod("getBorder", "()Ljava/lang/String;");
            setBorder_mid16 = clazz.GetMethod("setBorder", "(Ljava/lang/String;)V");
            setClip_mid17 = clazz.GetMethod("setClip", "(Ljava/lang/String;)V");
            getColor_mid18 = clazz.GetMethod("getColor", "()Ljava/lang/String;");
            setFontFamily_mid19 = clazz.GetMethod("setFontFamily", "(Ljava/lang/String;)V");
            setFontSize_mid20 = clazz.GetMethod("setFontSize", "(Ljava/lang/String;)V");
            setHeight_mid21 = clazz.GetMethod("setHeight", "(Ljava/lang/String;)V");
            setWidth_mid22 = clazz.GetMethod("setWidth", "(Ljava/lang/String;)V");
            setMargin_mid23 = clazz.GetMethod("setMargin", "(Ljava/lang/String;)V");
            getMargin_mid24 = clazz.GetMethod("getMargin", "()Ljava/lang/String;");
            getOutline_mid25 = clazz.GetMethod("getOutline", "()Ljava/lang/String;");
            getDirection_mid26 = clazz.GetMethod("getDirection", "()Ljava/lang/String;");
            setDirection_mid27 = clazz.GetMethod("setDirection", "(Ljava/lang/String;)V");
            getMaxWidth_mid28 = clazz.GetMethod("getMaxWidth", "()Ljava/lang/String;");
            getMinWidth_mid29 = clazz.GetMethod("getMinWidth", "()Ljava/lang/String;");
            getVolume_mid30 = clazz.GetMethod("getVolume", "()Ljava/lang/String;");
            setVolume_mid31 = clazz.GetMethod("setVolume", "(Ljava/lang/String;)V");
            getPitch_mid32 = clazz.GetMethod("getPitch", "()Ljava/lang/String;");
            setPitch_mid33 = clazz.GetMethod("setPitch", "(Ljava/lang/String;)V");
            getPadding_mid34 = clazz.GetMethod("getPadding", "()Ljava/lang/String;");
            // setTop is resolved here at 35, far from getTop at 136. Each direction is looked up
            // on its own, so a misspelt name or descriptor on one side breaks only that accessor.
            setTop_mid35 = clazz.GetMethod("setTop", "(Ljava/lang/String;)V");
            getLeft_mid36 = clazz.GetMethod("getLeft", "()Ljava/lang/String;");
            getRight_mid37 = clazz.GetMethod("getRight", "()Ljava/lang/String;");
            setLeft_mid38 = clazz.GetMethod("setLeft", "(Ljava/lang/String;)V");
            setRight_mid39 = clazz.GetMethod("setRight", "(Ljava/lang/String;)V");
            setContent_mid40 = clazz.GetMethod("setContent", "(Ljava/lang/String;)V");
            getPage_mid41 = clazz.GetMethod("getPage", "()Ljava/lang/String;");
            setPage_mid42 = clazz.GetMethod("setPage", "(Ljava/lang/String;)V");
            setMinWidth_mid43 = clazz.GetMethod("setMinWidth", "(Ljava/lang/String;)V");
            setBorderColor_mid44 = clazz.GetMethod("setBorderColor", "(Ljava/lang/String;)V");
            // getFontFamily at 45 and getFontSize at 46 come 26 positions after their setters at
            // 19 and 20. Here the setters come before the getters in the unordered block.
            getFontFamily_mid45 = clazz.GetMethod("getFontFamily", "()Ljava/lang/String;");
            getFontSize_mid46 = clazz.GetMethod("getFontSize", "()Ljava/lang/String;");
            getBorderColor_mid47 = clazz.GetMethod("getBorderColor", "()Ljava/lang/String;");
            setPadding_mid48 = clazz.GetMethod("setPadding", "(Ljava/lang/String;)V");
            setMaxWidth_mid49 = clazz.GetMethod("setMaxWidth", "(Ljava/lang/String;)V");
            // Last lookup of the unordered block. The getter lookups that follow are the
            // alphabetical run, with no setter among them until index 145.
            getBackgroundImage_mid50 = clazz.GetMethod("getBackgroundImage", "()Ljava/lang/String;");
            getAzimuth_mid51 = clazz.GetMethod("getAzimuth", "()Ljava/lang/String;");
            getBackgroundAttachment_mid52 = clazz.GetMethod("getBackgroundAttachment", "()Ljava/lang/String;");
            getBackgroundColor_mid53 = clazz.GetMethod("getBackgroundColor", "()Ljava/lang/String;");
            getBackgroundPosition_mid54 = clazz.GetMethod("getBackgroundPosition", "()Ljava/lang/String;");
            getBackgroundRepeat_mid55 = clazz.GetMethod("getBackgroundRepeat", "()Ljava/lang/String;");
            getBorderBottom_mid56 = clazz.GetMethod("getBorderBottom", "()Ljava/lang/String;");
            getBorderBottomColor_mid57 = clazz.GetMethod("getBorderBottomColor", "()Ljava/lang/String;");
            getBorderBottomStyle_mid58 = clazz.GetMethod("getBorderBottomStyle", "()Ljava/lang/String;");
            getBorderBottomWidth_mid59 = clazz.GetMethod("getBorderBottomWidth", "()Ljava/lang/String;");
            getBorderCollapse_mid60 = clazz.GetMethod("getBorderCollapse", "()Ljava/lang/String;");
            getBorderLeft_mid61 = clazz.GetMethod("getBorderLeft", "()Ljava/lang/String;");
            getBorderLeftColor_mid62 = clazz.GetMethod("getBorderLeftColor", "()Ljava/lang/String;");
            getBorderLeftStyle_mid63 = clazz.GetMethod("getBorderLeftStyle", "()Ljava/lang/String;");
            getBorderLeftWidth_mid64 = clazz.GetMethod("getBorderLeftWidth", "()Ljava/lang/String;");
            getBorderRight_mid65 = clazz.GetMethod("getBorderRight", "()Ljava/lang/String;");
            getBorderRightColor_mid66 = clazz.GetMethod("getBorderRightColor", "()Ljava/lang/String;");
            getBorderRightStyle_mid67 = clazz.GetMethod("getBorderRightStyle", "()Ljava/lang/String;");
            getBorderRightWidth_mid68 = clazz.GetMethod("getBorderRightWidth", "()Ljava/lang/String;");
            getBorderSpacing_mid69 = clazz.GetMethod("getBorderSpacing", "()Ljava/lang/String;");
            getBorderTop_mid70 = clazz.GetMethod("getBorderTop", "()Ljava/lang/String;");
            getBorderTopColor_mid71 = clazz.GetMethod("getBorderTopColor", "()Ljava/lang/String;");
            getBorderTopStyle_mid72 = clazz.GetMethod("getBorderTopStyle", "()Ljava/lang/String;");
            getBorderTopWidth_mid73 = clazz.GetMethod("getBorderTopWidth", "()Ljava/lang/String;");
            getBottom_mid74 = clazz.GetMethod("getBottom", "()Ljava/lang/String;");
            getCaptionSide_mid75 = clazz.GetMethod("getCaptionSide", "()Ljava/lang/String;");
            getClear_mid76 = clazz.GetMethod("getClear", "()Ljava/lang/String;");
            getCounterIncrement_mid77 = clazz.GetMethod("getCounterIncrement", "()Ljava/lang/String;");
            getCounterReset_mid78 = clazz.GetMethod("getCounterReset", "()Ljava/lang/String;");
            getCssFloat_mid79 = clazz.GetMethod("getCssFloat", "()Ljava/lang/String;");
            getCue_mid80 = clazz.GetMethod("getCue", "()Ljava/lang/String;");
            getCueAfter_mid81 = clazz.GetMethod("getCueAfter", "()Ljava/lang/String;");
            getCueBefore_mid82 = clazz.GetMethod("getCueBefore", "()Ljava/lang/String;");
            getDisplay_mid83 = clazz.GetMethod("getDisplay", "()Ljava/lang/String;");
            getElevation_mid84 = clazz.GetMethod("getElevation", "()Ljava/lang/String;");
            getEmptyCells_mid85 = clazz.GetMethod("getEmptyCells", "()Ljava/lang/String;");
            getFontSizeAdjust_mid86 = clazz.GetMethod("getFontSizeAdjust", "()Ljava/lang/String;");
            getFontStretch_mid87 = clazz.GetMethod("getFontStretch", "()Ljava/lang/String;");
            getFontStyle_mid88 = clazz.GetMethod("getFontStyle", "()Ljava/lang/String;");
            getFontVariant_mid89 = clazz.GetMethod("getFontVariant", "()Ljava/lang/String;");
            getFontWeight_mid90 = clazz.GetMethod("getFontWeight", "()Ljava/lang/String;");
            getLetterSpacing_mid91 = clazz.GetMethod("getLetterSpacing", "()Ljava/lang/String;");
            getLineHeight_mid92 = clazz.GetMethod("getLineHeight", "()Ljava/lang/String;");
            getListStyle_mid93 = clazz.GetMethod("getListStyle", "()Ljava/lang/String;");
            getListStyleImage_mid94 = clazz.GetMethod("getListStyleImage", "()Ljava/lang/String;");
            getListStylePosition_mid95 = clazz.GetMethod("getListStylePosition", "()Ljava/lang/String;");
            getListStyleType_mid96 = clazz.GetMethod("getListStyleType", "()Ljava/lang/String;");
            getMarginBottom_mid97 = clazz.GetMethod("getMarginBottom", "()Ljava/lang/String;");
            getMarginLeft_mid98 = clazz.GetMethod("getMarginLeft", "()Ljava/lang/String;");
            getMarginRight_mid99 = clazz.GetMethod("getMarginRight", "()Ljava/lang/String;");
            getMarginTop_mid100 = clazz.GetMethod("getMarginTop", "()Ljava/lang/String;");
            getMarkerOffset_mid101 = clazz.GetMethod("getMarkerOffset", "()Ljava/lang/String;");
            getMarks_mid102 = clazz.GetMethod("getMarks", "()Ljava/lang/String;");
            getMaxHeight_mid103 = clazz.GetMethod("getMaxHeight", "()Ljava/lang/String;");
            getMinHeight_mid104 = clazz.GetMethod("getMinHeight", "()Ljava/lang/String;");
            getOrphans_mid105 = clazz.GetMethod("getOrphans", "()Ljava/lang/String;");
            getOutlineColor_mid106 = clazz.GetMethod("getOutlineColor", "()Ljava/lang/String;");
            getOutlineStyle_mid107 = clazz.GetMethod("getOutlineStyle", "()Ljava/lang/String;");
            getOutlineWidth_mid108 = clazz.GetMethod("getOutlineWidth", "()Ljava/lang/String;");
            getOverflow_mid109 = clazz.GetMethod("getOverflow", "()Ljava/lang/String;");
            getPaddingBottom_mid110 = clazz.GetMethod("getPaddingBottom", "()Ljava/lang/String;");
            getPaddingLeft_mid111 = clazz.GetMethod("getPaddingLeft", "()Ljava/lang/String;");
            getPaddingRight_mid112 = clazz.GetMethod("getPaddingRight", "()Ljava/lang/String;");
            getPaddingTop_mid113 = clazz.GetMethod("getPaddingTop", "()Ljava/lang/String;");
            getPageBreakAfter_mid114 = clazz.GetMethod("getPageBreakAfter", "()Ljava/lang/String;");
            getPageBreakBefore_mid115 = clazz.GetMethod("getPageBreakBefore", "()Ljava/lang/String;");
            getPageBreakInside_mid116 = clazz.GetMethod("getPageBreakInside", "()Ljava/lang/String;");
            getPause_mid117 = clazz.GetMethod("getPause", "()Ljava/lang/String;");
            getPauseAfter_mid118 = clazz.GetMethod("getPauseAfter", "()Ljava/lang/String;");
            getPauseBefore_mid119 = clazz.GetMethod("getPauseBefore", "()Ljava/lang/String;");
            getPitchRange_mid120 = clazz.GetMethod("getPitchRange", "()Ljava/lang/String;");
            getPlayDuring_mid121 = clazz.GetMethod("getPlayDuring", "()Ljava/lang/String;");
            getQuotes_mid122 = clazz.GetMethod("getQuotes", "()Ljava/lang/String;");
            getRichness_mid123 = clazz.GetMethod("getRichness", "()Ljava/lang/String;");
            getSpeak_mid124 = clazz.GetMethod("getSpeak", "()Ljava/lang/String;");
            getSpeakHeader_mid125 = clazz.GetMethod("getSpeakHeader", "()Ljava/lang/String;");
            getSpeakNumeral_mid126 = clazz.GetMethod("getSpeakNumeral", "()Ljava/lang/String;");
            getSpeakPunctuation_mid127 = clazz.GetMethod("getSpeakPunctuation", "()Ljava/lang/String;");
            getSpeechRate_mid128 = clazz.GetMethod("getSpeechRate", "()Ljava/lang/String;");
            getStress_mid129 = clazz.GetMethod("getStress", "()Ljava/lang/String;");
            getTableLayout_mid130 = clazz.GetMethod("getTableLayout", "()Ljava/lang/String;");
            getTextAlign_mid131 = clazz.GetMethod("getTextAlign", "()Ljava/lang/String;");
            getTextDecoration_mid132 = clazz.GetMethod("getTextDecoration", "()Ljava/lang/String;");
            getTextIndent_mid133 = clazz.GetMethod("getTextIndent", "()Ljava/lang/String;");
            getTextShadow_mid134 = clazz.GetMethod("getTextShadow", "()Ljava/lang/String;");
            getTextTransform_mid135 = clazz.GetMethod("getTextTransform", "()Ljava/lang/String;");
            getTop_mid136 = clazz.GetMethod("getTop", "()Ljava/lang/String;");
            getUnicodeBidi_mid137 = clazz.GetMethod("getUnicodeBidi", "()Ljava/lang/String;");
            getVerticalAlign_mid138 = clazz.GetMethod("getVerticalAlign", "()Ljava/lang/String;");
            getVisibility_mid139 = clazz.GetMethod("getVisibility", "()Ljava/lang/String;");
            getVoiceFamily_mid140 = clazz.GetMethod("getVoiceFamily", "()Ljava/lang/String;");
            getWhiteSpace_mid141 = clazz.GetMethod("getWhiteSpace", "()Ljava/lang/String;");
            getWidows_mid142 = clazz.GetMethod("getWidows", "()Ljava/lang/String;");
            getWordSpacing_mid143 = clazz.GetMethod("getWordSpacing", "()Ljava/lang/String;");
            getZIndex_mid144 = clazz.GetMethod("getZIndex", "()Ljava/lang/String;");
            // First lookup of the alphabetical setter run. Every line from here to 502 uses the
            // void descriptor, and every line from 312 to 405 uses the String-returning one.
            setAzimuth_mid145 = clazz.GetMethod("setAzimuth", "(Ljava/lang/String;)V");
            setBackgroundAttachment_mid146 = clazz.GetMethod("setBackgroundAttachment", "(Ljava/lang/String;)V");
            setBackgroundColor_mid147 = clazz.GetMethod("setBackgroundColor", "(Ljava/lang/String;)V");
            setBackgroundImage_mid148 = clazz.GetMethod("setBackgroundImage", "(Ljava/lang/String;)V");
            setBackgroundPosition_mid149 = clazz.GetMethod("setBackgroundPosition", "(Ljava/lang/String;)V");
            setBackgroundRepeat_mid150 = clazz.GetMethod("setBackgroundRepeat", "(Ljava/lang/String;)V");
            setBorderBottom_mid151 = clazz.GetMethod("setBorderBottom", "(Ljava/lang/String;)V");
            setBorderBottomColor_mid152 = clazz.GetMethod("setBorderBottomColor", "(Ljava/lang/String;)V");
            setBorderBottomStyle_mid153 = clazz.GetMethod("setBorderBottomStyle", "(Ljava/lang/String;)V");
            setBorderBottomWidth_mid154 = clazz.GetMethod("setBorderBottomWidth", "(Ljava/lang/String;)V");
            setBorderCollapse_mid155 = clazz.GetMethod("setBorderCollapse", "(Ljava/lang/String;)V");
            setBorderLeft_mid156 = clazz.GetMethod("setBorderLeft", "(Ljava/lang/String;)V");
            setBorderLeftColor_mid157 = clazz.GetMethod("setBorderLeftColor", "(Ljava/lang/String;)V");
            setBorderLeftStyle_mid158 = clazz.GetMethod("setBorderLeftStyle", "(Ljava/lang/String;)V");
            setBorderLeftWidth_mid159 = clazz.GetMethod("setBorderLeftWidth", "(Ljava/lang/String;)V");
            setBorderRight_mid160 = clazz.GetMethod("setBorderRight", "(Ljava/lang/String;)V");
            setBorderRightColor_mid161 = clazz.GetMethod("setBorderRightColor", "(Ljava/lang/String;)V");
            setBorderRightStyle_mid162 = clazz.GetMethod("setBorderRightStyle", "(Ljava/lang/String;)V");
            setBorderRightWidth_mid163 = clazz.GetMethod("setBorderRightWidth", "(Ljava/lang/String;)V");
            setBorderSpacing_mid164 = clazz.GetMethod("setBorderSpacing", "(Ljava/lang/String;)V");
            // setBorderStyle is looked up at 165, between setBorderSpacing and setBorderTop, while
            // its getter is resolved last at 243.
            setBorderStyle_mid165 = clazz.GetMethod("setBorderStyle", "(Ljava/lang/String;)V");
            setBorderTop_mid166 = clazz.GetMethod("setBorderTop", "(Ljava/lang/String;)V");
            setBorderTopColor_mid167 = clazz.GetMethod("setBorderTopColor", "(Ljava/lang/String;)V");
            setBorderTopStyle_mid168 = clazz.GetMethod("setBorderTopStyle", "(Ljava/lang/String;)V");
            setBorderTopWidth_mid169 = clazz.GetMethod("setBorderTopWidth", "(Ljava/lang/String;)V");
            // setBorderWidth at 170 follows setBorderTopWidth alphabetically, and its getter is
            // resolved at 242, near the end of this constructor.
            setBorderWidth_mid170 = clazz.GetMethod("setBorderWidth", "(Ljava/lang/String;)V");
            setBottom_mid171 = clazz.GetMethod("setBottom", "(Ljava/lang/String;)V");
            setCaptionSide_mid172 = clazz.GetMethod("setCaptionSide", "(Ljava/lang/String;)V");
            setClear_mid173 = clazz.GetMethod("setClear", "(Ljava/lang/String;)V");
            setCounterIncrement_mid174 = clazz.GetMethod("setCounterIncrement", "(Ljava/lang/String;)V");
            setCounterReset_mid175 = clazz.GetMethod("setCounterReset", "(Ljava/lang/String;)V");
            setCssFloat_mid176 = clazz.GetMethod("setCssFloat", "(Ljava/lang/String;)V");
            setCue_mid177 = clazz.GetMethod("setCue", "(Ljava/lang/String;)V");
            setCueAfter_mid178 = clazz.GetMethod("setCueAfter", "(Ljava/lang/String;)V");
            setCueBefore_mid179 = clazz.GetMethod("setCueBefore", "(Ljava/lang/String;)V");
            setDisplay_mid180 = clazz.GetMethod("setDisplay", "(Ljava/lang/String;)V");
            setElevation_mid181 = clazz.GetMethod("setElevation", "(Ljava/lang/String;)V");
            setEmptyCells_mid182 = clazz.GetMethod("setEmptyCells", "(Ljava/lang/String;)V");
            setFontSizeAdjust_mid183 = clazz.GetMethod("setFontSizeAdjust", "(Ljava/lang/String;)V");
            setFontStretch_mid184 = clazz.GetMethod("setFontStretch", "(Ljava/lang/String;)V");
            setFontStyle_mid185 = clazz.GetMethod("setFontStyle", "(Ljava/lang/String;)V");
            setFontVariant_mid186 = clazz.GetMethod("setFontVariant", "(Ljava/lang/String;)V");
            setFontWeight_mid187 = clazz.GetMethod("setFontWeight", "(Ljava/lang/String;)V");
            setLetterSpacing_mid188 = clazz.GetMethod("setLetterSpacing", "(Ljava/lang/String;)V");
            setLineHeight_mid189 = clazz.GetMethod("setLineHeight", "(Ljava/lang/String;)V");
            setListStyle_mid190 = clazz.GetMethod("setListStyle", "(Ljava/lang/String;)V");
            setListStyleImage_mid191 = clazz.GetMethod("setListStyleImage", "(Ljava/lang/String;)V");
            setListStylePosition_mid192 = clazz.GetMethod("setListStylePosition", "(Ljava/lang/String;)V");
            setListStyleType_mid193 = clazz.GetMethod("setListStyleType", "(Ljava/lang/String;)V");
            setMarginBottom_mid194 = clazz.GetMethod("setMarginBottom", "(Ljava/lang/String;)V");
            setMarginLeft_mid195 = clazz.GetMethod("setMarginLeft", "(Ljava/lang/String;)V");
            setMarginRight_mid196 = clazz.GetMethod("setMarginRight", "(Ljava/lang/String;)V");
            setMarginTop_mid197 = clazz.GetMethod("setMarginTop", "(Ljava/lang/String;)V");
            setMarkerOffset_mid198 = clazz.GetMethod("setMarkerOffset", "(Ljava/lang/String;)V");
            setMarks_mid199 = clazz.GetMethod("setMarks", "(Ljava/lang/String;)V");
            setMaxHeight_mid200 = clazz.GetMethod("setMaxHeight", "(Ljava/lang/String;)V");
            setMinHeight_mid201 = clazz.GetMethod("setMinHeight", "(Ljava/lang/String;)V");
            setOrphans_mid202 = clazz.GetMethod("setOrphans", "(Ljava/lang/String;)V");
            setOutline_mid203 = clazz.GetMethod("setOutline", "(Ljava/lang/String;)V");
            setOutlineColor_mid204 = clazz.GetMethod("setOutlineColor", "(Ljava/lang/String;)V");
            setOutlineStyle_mid205 = clazz.GetMethod("setOutlineStyle", "(Ljava/lang/String;)V");
            setOutlineWidth_mid206 = clazz.GetMethod("setOutlineWidth", "(Ljava/lang/String;)V");
            setOverflow_mid207 = clazz.GetMethod("setOverflow", "(Ljava/lang/String;)V");
            setPaddingBottom_mid208 = clazz.GetMethod("setPaddingBottom", "(Ljava/lang/String;)V");
            setPaddingLeft_mid209 = clazz.GetMethod("setPaddingLeft", "(Ljava/lang/String;)V");
            setPaddingRight_mid210 = clazz.GetMethod("setPaddingRight", "(Ljava/lang/String;)V");
            setPaddingTop_mid211 = clazz.GetMethod("setPaddingTop", "(Ljava/lang/String;)V");
            setPageBreakAfter_mid212 = clazz.GetMethod("setPageBreakAfter", "(Ljava/lang/String;)V");
            setPageBreakBefore_mid213 = clazz.GetMethod("setPageBreakBefore", "(Ljava/lang/String;)V");
            setPageBreakInside_mid214 = clazz.GetMethod("setPageBreakInside", "(Ljava/lang/String;)V");
            setPause_mid215 = clazz.GetMethod("setPause", "(Ljava/lang/String;)V");
            setPauseAfter_mid216 = clazz.GetMethod("setPauseAfter", "(Ljava/lang/String;)V");
            setPauseBefore_mid217 = clazz.GetMethod("setPauseBefore", "(Ljava/lang/String;)V");
            setPitchRange_mid218 = clazz.GetMethod("setPitchRange", "(Ljava/lang/String;)V");
            setPlayDuring_mid219 = clazz.GetMethod("setPlayDuring", "(Ljava/lang/String;)V");
            setQuotes_mid220 = clazz.GetMethod("setQuotes", "(Ljava/lang/String;)V");
            setRichness_mid221 = clazz.GetMethod("setRichness", "(Ljava/lang/String;)V");
            setSpeak_mid222 = clazz.GetMethod("setSpeak", "(Ljava/lang/String;)V");
            setSpeakHeader_mid223 = clazz.GetMethod("setSpeakHeader", "(Ljava/lang/String;)V");
            setSpeakNumeral_mid224 = clazz.GetMethod("setSpeakNumeral", "(Ljava/lang/String;)V");
            setSpeakPunctuation_mid225 = clazz.GetMethod("setSpeakPunctuation", "(Ljava/lang/String;)V");
            setSpeechRate_mid226 = clazz.GetMethod("setSpeechRate", "(Ljava/lang/String;)V");
            setStress_mid227 = clazz.GetMethod("setStress", "(Ljava/lang/String;)V");
            setTableLayout_mid228 = clazz.GetMethod("setTableLayout", "(Ljava/lang/String;)V");
            setTextAlign_mid229 = clazz.GetMethod("setTextAlign", "(Ljava/lang/String;)V");
            setTextDecoration_mid230 = clazz.GetMethod("setTextDecoration", "(Ljava/lang/String;)V");
            setTextIndent_mid231 = clazz.GetMethod("setTextIndent", "(Ljava/lang/String;)V");
            setTextShadow_mid232 = clazz.GetMethod("setTextShadow", "(Ljava/lang/String;)V");
            setTextTransform_mid233 = clazz.GetMethod("setTextTransform", "(Ljava/lang/String;)V");
            setUnicodeBidi_mid234 = clazz.GetMethod("setUnicodeBidi", "(Ljava/lang/String;)V");
            setVerticalAlign_mid235 = clazz.GetMethod("setVerticalAlign", "(Ljava/lang/String;)V");
            setVisibility_mid236 = clazz.GetMethod("setVisibility", "(Ljava/lang/String;)V");
            setVoiceFamily_mid237 = clazz.GetMethod("setVoiceFamily", "(Ljava/lang/String;)V");
            setWhiteSpace_mid238 = clazz.GetMethod("setWhiteSpace", "(Ljava/lang/String;)V");
            setWidows_mid239 = clazz.GetMethod("setWidows", "(Ljava/lang/String;)V");
            setWordSpacing_mid240 = clazz.GetMethod("setWordSpacing", "(Ljava/lang/String;)V");
            setZIndex_mid241 = clazz.GetMethod("setZIndex", "(Ljava/lang/String;)V");
            // The last two lookups are getters placed after all setters. Moving them would change
            // nothing at run time, because each handle is stored in its own field and used by
            // name.
            getBorderWidth_mid242 = clazz.GetMethod("getBorderWidth", "()Ljava/lang/String;");
            getBorderStyle_mid243 = clazz.GetMethod("getBorderStyle", "()Ljava/lang/String;");
        }

        ///<summary>
        /// Wraps an existing jobject in a new wrapper instance.
        ///</summary>
        ///<param name="other">Object to wrap</param>
        public CSS2PropertiesJNIImpl(JObject other) : base(other) { }

        /// <summary>
        /// Gets the JClass for the wrapped Java class.
        /// </summary>
        public static JClass JClass
        {
            // Returns the handle the static constructor resolved, so reading this property
            // triggers that constructor if it has not run yet. The property's name and type are
            // both JClass, which C# allows, and inside the class JClass.ForName still binds to the
            // type's static method.
            get { return clazz; }
        }

        /// <summary>
        /// Reads the property by invoking the interface method on the wrapped Java object and
        /// wrapping the returned reference. The wrapper holds no copy of any value, so each call
        /// shows the Java object's state at the time of the call.
        /// </summary>
        public java.lang.String getSize()
        {
            // CallObject gets this as the receiver, meaning the Java object passed to the
            // constructor. A new wrapper is built on every call, so two reads of an unchanged
            // value give two distinct java.lang.String instances, and callers must compare them by
            // content, not by reference.
            var r = new java.lang.String(getSize_mid0.CallObject(this));
            return r;
        }

        /// <summary>
        /// Writes the property by passing arg0 to the Java setter as given. This method does no
        /// validation or conversion, so whatever checks apply to the value happen on the Java side.
        /// </summary>
        public void setSize(java.lang.String arg0)
        {
            // CallVoid fits the V return in the descriptor that setSize_mid1 was resolved with.
            // The call variant has to agree with that return type for every handle in this class.
            setSize_mid1.CallVoid(this, arg0);
        }

        /// <summary>
        /// Its setter, setContent, uses handle 40 while this getter uses 2. Neither method depends
        /// on the other having been called first.
        /// </summary>
        public java.lang.String getContent()
        {
            var r = new java.lang.String(getContent_mid2.CallObject(this));
            return r;
        }

        /// <summary>
        /// getFont and setFont have adjacent handles 3 and 4. setFont keeps nothing in this
        /// wrapper, so whatever the Java object does with the value is what getFont reads back.
        /// </summary>
        public java.lang.String getFont()
        {
            var r = new java.lang.String(getFont_mid3.CallObject(this));
            return r;
        }

        /// <summary>
        /// The parameter type is the java.lang.String wrapper, not a .NET string, so callers
        /// holding a .NET string must produce a java.lang.String before calling any setter here.
        /// </summary>
        public void setFont(java.lang.String arg0)
        {
            setFont_mid4.CallVoid(this, arg0);
        }

        /// <summary>
        /// The call has no try or catch around it, so anything CallObject raises reaches the caller
        /// unchanged and no wrapper is built. The matching setter, setClip, uses handle 17.
        /// </summary>
        public java.lang.String getClip()
        {
            var r = new java.lang.String(getClip_mid5.CallObject(this));
            return r;
        }

        /// <summary>
        /// getCursor at 6 and setCursor at 14 were resolved eight positions apart. The wrapper
        /// methods appear in the same order as their handles, so a property's getter and setter are
        /// not always next to each other in this file.
        /// </summary>
        public java.lang.String getCursor()
        {
            var r = new java.lang.String(getCursor_mid6.CallObject(this));
            return r;
        }

        /// <summary>
        /// Handle 7 is followed directly by setPosition at 8, one of the few pairs in the unordered
        /// block that stay adjacent.
        /// </summary>
        public java.lang.String getPosition()
        {
            var r = new java.lang.String(getPosition_mid7.CallObject(this));
            return r;
        }

        /// <summary>
        /// Forwards the value to the Java object on each call with no buffering. Two consecutive
        /// calls therefore make two JNI calls, even with the same argument.
        /// </summary>
        public void setPosition(java.lang.String arg0)
        {
            setPosition_mid8.CallVoid(this, arg0);
        }

        /// <summary>
        /// Uses handle 9, while the setter uses 12. Neither direction belongs to the alphabetical
        /// runs later in the class, so a search by property name is the reliable way to find the
        /// pair.
        /// </summary>
        public java.lang.String getBackground()
        {
            var r = new java.lang.String(getBackground_mid9.CallObject(this));
            return r;
        }

        /// <summary>
        /// getHeight and getWidth use adjacent handles 10 and 11, and their setters are also
        /// adjacent at 21 and 22.
        /// </summary>
        public java.lang.String getHeight()
        {
            var r = new java.lang.String(getHeight_mid10.CallObject(this));
            return r;
        }

        /// <summary>
        /// Like every getter in the class it returns the Java-side string wrapper. Turning it into
        /// a .NET string is left to whatever conversion java.lang.String itself offers.
        /// </summary>
        public java.lang.String getWidth()
        {
            var r = new java.lang.String(getWidth_mid11.CallObject(this));
            return r;
        }

        /// <summary>
        /// Resolved at 12, after getHeight and getWidth. The method order here follows those handle
        /// positions.
        /// </summary>
        public void setBackground(java.lang.String arg0)
        {
            setBackground_mid12.CallVoid(this, arg0);
        }

        /// <summary>
        /// setColor at 13 is resolved before its getter at 18. Both are independent JNI calls on
        /// the same wrapped receiver.
        /// </summary>
        public void setColor(java.lang.String arg0)
        {
            setColor_mid13.CallVoid(this, arg0);
        }

        public void setCursor(java.lang.String arg0)
        {
            setCursor_mid14.CallVoid(this, arg0);
        }

        /// <summary>
        /// getBorder at 15 and setBorder at 16 are adjacent. The finer border getters for each
        /// side, colour, style and width appear later in the alphabetical run from 56 to 73.
        /// </summary>
        public java.lang.String getBorder()
        {
            var r = new java.lang.String(getBorder_mid15.CallObject(this));
            return r;
        }

        /// <summary>
        /// Passes arg0 to the Java object's setBorder. What that value means for the finer border
        /// properties is decided on the Java side, not here.
        /// </summary>
        public void setBorder(java.lang.String arg0)
        {
            setBorder_mid16.CallVoid(this, arg0);
        }

        /// <summary>
        /// setClip at 17 pairs with getClip at 5. Any exception from the call goes straight to the
        /// caller, just as in the getters.
        /// </summary>
        public void setClip(java.lang.String arg0)
        {
            setClip_mid17.CallVoid(this, arg0);
        }

        /// <summary>
        /// getColor at 18 is the getter for setColor at 13. It builds a new wrapper from whatever
        /// reference the Java method returns.
        /// </summary>
        public java.lang.String getColor()
        {
            var r = new java.lang.String(getColor_mid18.CallObject(this));
            return r;
        }

        /// <summary>
        /// setFontFamily uses 19 and getFontFamily uses 45. The 26-position gap matters only when
        /// matching fields to lookups by their suffix.
        /// </summary>
        public void setFontFamily(java.lang.String arg0)
        {
            setFontFamily_mid19.CallVoid(this, arg0);
        }

        /// <summary>
        /// setFontSize at 20 pairs with getFontSize at 46, one of the pairs where the setter has
        /// the lower suffix.
        /// </summary>
        public void setFontSize(java.lang.String arg0)
        {
            setFontSize_mid20.CallVoid(this, arg0);
        }

        /// <summary>
        /// setHeight at 21 and setWidth at 22 are adjacent, as are their getters at 10 and 11.
        /// </summary>
        public void setHeight(java.lang.String arg0)
        {
            setHeight_mid21.CallVoid(this, arg0);
        }

        public void setWidth(java.lang.String arg0)
        {
            setWidth_mid22.CallVoid(this, arg0);
        }

        /// <summary>
        /// setMargin at 23 is followed directly by getMargin at 24. The per-side margin accessors
        /// come later in the alphabetical runs at 97 to 100 and 194 to 197.
        /// </summary>
        public void setMargin(java.lang.String arg0)
        {
            setMargin_mid23.CallVoid(this, arg0);
        }

        public java.lang.String getMargin()
        {
            var r = new java.lang.String(getMargin_mid24.CallObject(this));
            return r;
        }

        /// <summary>
        /// getOutline sits at 25, while setOutline is at 203 in the alphabetical setter run. That
        /// is 178 positions apart, the widest gap in the class.
        /// </summary>
        public java.lang.String getOutline()
        {
            var r = new java.lang.String(getOutline_mid25.CallObject(this));
            return r;
        }

        /// <summary>
        /// getDirection at 26 and setDirection at 27 are adjacent. Neither appears in the
        /// alphabetical runs.
        /// </summary>
        public java.lang.String getDirection()
        {
            var r = new java.lang.String(getDirection_mid26.CallObject(this));
            return r;
        }

        public void setDirection(java.lang.String arg0)
        {
            setDirection_mid27.CallVoid(this, arg0);
        }

        /// <summary>
        /// getMaxWidth at 28 pairs with setMaxWidth at 49, and getMinWidth at 29 pairs with
        /// setMinWidth at 43. Both pairs stay within the unordered block.
        /// </summary>
        public java.lang.String getMaxWidth()
        {
            var r = new java.lang.String(getMaxWidth_mid28.CallObject(this));
            return r;
        }

        public java.lang.String getMinWidth()
        {
            var r = new java.lang.String(getMinWidth_mid29.CallObject(this));
            return r;
        }

        /// <summary>
        /// getVolume at 30 and setVolume at 31 are adjacent. Both are resolved with the same two
        /// descriptors used throughout.
        /// </summary>
        public java.lang.String getVolume()
        {
            var r = new java.lang.String(getVolume_mid30.CallObject(this));
            return r;
        }

        public void setVolume(java.lang.String arg0)
        {
            setVolume_mid31.CallVoid(this, arg0);
        }

        /// <summary>
        /// getPitch uses 32 and setPitch uses 33. This is a different handle from getPitchRange at
        /// 120, so the two must not be mixed up when editing lookups.
        /// </summary>
        public java.lang.String getPitch()
        {
            var r = new java.lang.String(getPitch_mid32.CallObject(this));
            return r;
        }

        public void setPitch(java.lang.String arg0)
        {
            setPitch_mid33.CallVoid(this, arg0);
        }

        /// <summary>
        /// getPadding at 34 pairs with setPadding at 48. The per-side padding accessors are at 110
        /// to 113 and 208 to 211.
        /// </summary>
        public java.lang.String getPadding()
        {
            var r = new java.lang.String(getPadding_mid34.CallObject(this));
            return r;
        }

        /// <summary>
        /// setTop uses handle 35, and getTop is far away at 136. Either can be called on a fresh
        /// wrapper, because the handles are ready once the static constructor has run.
        /// </summary>
        public void setTop(java.lang.String arg0)
        {
            setTop_mid35.CallVoid(this, arg0);
        }

        /// <summary>
        /// getLeft and getRight are at 36 and 37, and setLeft and setRight follow at 38 and 39.
        /// </summary>
        public java.lang.String getLeft()
        {
            var r = new java.lang.String(getLeft_mid36.CallObject(this));
            return r;
        }

        public java.lang.String getRight()
        {
            var r = new java.lang.String(getRight_mid37.CallObject(this));
            return r;
        }

        public void setLeft(java.lang.String arg0)
        {
            setLeft_mid38.CallVoid(this, arg0);
        }

        public void setRight(java.lang.String arg0)
        {
            setRight_mid39.CallVoid(this, arg0);
        }

        /// <summary>
        /// setContent at 40 pairs with getContent at 2, so the two directions are 38 positions
        /// apart.
        /// </summary>
        public void setContent(java.lang.String arg0)
        {
            setContent_mid40.CallVoid(this, arg0);
        }

        /// <summary>
        /// getPage at 41 and setPage at 42 are adjacent.
        /// </summary>
        public java.lang.String getPage()
        {
            var r = new java.lang.String(getPage_mid41.CallObject(this));
            return r;
        }

        public void setPage(java.lang.String arg0)
        {
            setPage_mid42.CallVoid(this, arg0);
        }

        public void setMinWidth(java.lang.String arg0)
        {
            setMinWidth_mid43.CallVoid(this, arg0);
        }

        /// <summary>
        /// setBorderColor at 44 is resolved before getBorderColor at 47, both in the unordered
        /// block.
        /// </summary>
        public void setBorderColor(java.lang.String arg0)
        {
            setBorderColor_mid44.CallVoid(this, arg0);
        }

        public java.lang.String getFontFamily()
        {
            var r = new java.lang.String(getFontFamily_mid45.CallObject(this));
            return r;
        }

        public java.lang.String getFontSize()
        {
            var r = new java.lang.String(getFontSize_mid46.CallObject(this));
            return r;
        }

        public java.lang.String getBorderColor()
        {
            var r = new java.lang.String(getBorderColor_mid47.CallObject(this));
            return r;
        }

        /// <summary>
        /// setPadding at 48 and setMaxWidth at 49 are the last setters before the getter runs
        /// begin.
        /// </summary>
        public void setPadding(java.lang.String arg0)
        {
            setPadding_mid48.CallVoid(this, arg0);
        }

        public void setMaxWidth(java.lang.String arg0)
        {
            setMaxWidth_mid49.CallVoid(this, arg0);
        }

        /// <summary>
        /// getBackgroundImage at 50 is the last unordered getter. Its setter is at 148 in the
        /// alphabetical setter run.
        /// </summary>
        public java.lang.String getBackgroundImage()
        {
            var r = new java.lang.String(getBackgroundImage_mid50.CallObject(this));
            return r;
        }

        /// <summary>
        /// getAzimuth at 51 opens the alphabetical getter run. Its setter at 145 opens the setter
        /// run, so these are the first entries of each ordered block.
        /// </summary>
        public java.lang.String getAzimuth()
        {
            var r = new java.lang.String(getAzimuth_mid51.CallObject(this));
            return r;
        }

        public java.lang.String getBackgroundAttachment()
        {
            var r = new java.lang.String(getBackgroundAttachment_mid52.CallObject(this));
            return r;
        }

        public java.lang.String getBackgroundColor()
        {
            var r = new java.lang.String(getBackgroundColor_mid53.CallObject(this));
            return r;
        }

        public java.lang.String getBackgroundPosition()
        {
            var r = new java.lang.String(getBackgroundPosition_mid54.CallObject(this));
            return r;
        }

        public java.lang.String getBackgroundRepeat()
        {
            var r = new java.lang.String(getBackgroundRepeat_mid55.CallObject(this));
            return r;
        }

        /// <summary>
        /// Border getters for the bottom, left, right and top sides occupy 56 to 73 in a fixed
        /// shorthand, colour, style and width order per side, with getBorderCollapse and
        /// getBorderSpacing fitted in alphabetically.
        /// </summary>
        public java.lang.String getBorderBottom()
        {
            var r = new java.lang.String(getBorderBottom_mid56.CallObject(this));
            return r;
        }

        public java.lang.String getBorderBottomColor()
        {
            var r = new java.lang.String(getBorderBottomColor_mid57.CallObject(this));
            return r;
        }

        public java.lang.String getBorderBottomStyle()
        {
            var r = new java.lang.String(getBorderBottomStyle_mid58.CallObject(this));
            return r;
        }

        public java.lang.String getBorderBottomWidth()
        {
            var r = new java.lang.String(getBorderBottomWidth_mid59.CallObject(this));
            return r;
        }

        public java.lang.String getBorderCollapse()
        {
            var r = new java.lang.String(getBorderCollapse_mid60.CallObject(this));
            return r;
        }

        public java.lang.String getBorderLeft()
        {
            var r = new java.lang.String(getBorderLeft_mid61.CallObject(this));
            return r;
        }

        public java.lang.String getBorderLeftColor()
        {
            var r = new java.lang.String(getBorderLeftColor_mid62.CallObject(this));
            return r;
        }

        public java.lang.String getBorderLeftStyle()
        {
            var r = new java.lang.String(getBorderLeftStyle_mid63.CallObject(this));
            return r;
        }

        public java.lang.String getBorderLeftWidth()
        {
            var r = new java.lang.String(getBorderLeftWidth_mid64.CallObject(this));
            return r;
        }

        public java.lang.String getBorderRight()
        {
            var r = new java.lang.String(getBorderRight_mid65.CallObject(this));
            return r;
        }

        public java.lang.String getBorderRightColor()
        {
            var r = new java.lang.String(getBorderRightColor_mid66.CallObject(this));
            return r;
        }

        public java.lang.String getBorderRightStyle()
        {
            var r = new java.lang.String(getBorderRightStyle_mid67.CallObject(this));
            return r;
        }

        public java.lang.String getBorderRightWidth()
        {
            var r = new java.lang.String(getBorderRightWidth_mid68.CallObject(this));
            return r;
        }

        public java.lang.String getBorderSpacing()
        {
            var r = new java.lang.String(getBorderSpacing_mid69.CallObject(this));
            return r;
        }

        public java.lang.String getBorderTop()
        {
            var r = new java.lang.String(getBorderTop_mid70.CallObject(this));
            return r;
        }

        public java.lang.String getBorderTopColor()
        {
            var r = new java.lang.String(getBorderTopColor_mid71.CallObject(this));
            return r;
        }

        public java.lang.String getBorderTopStyle()
        {
            var r = new java.lang.String(getBorderTopStyle_mid72.CallObject(this));
            return r;
        }

        public java.lang.String getBorderTopWidth()
        {
            var r = new java.lang.String(getBorderTopWidth_mid73.CallObject(this));
            return r;
        }

        /// <summary>
        /// getBottom at 74 pairs with setBottom at 171.
        /// </summary>
        public java.lang.String getBottom()
        {
            var r = new java.lang.String(getBottom_mid74.CallObject(this));
            return r;
        }

        public java.lang.String getCaptionSide()
        {
            var r = new java.lang.String(getCaptionSide_mid75.CallObject(this));
            return r;
        }

        public java.lang.String getClear()
        {
            var r = new java.lang.String(getClear_mid76.CallObject(this));
            return r;
        }

        public java.lang.String getCounterIncrement()
        {
            var r = new java.lang.String(getCounterIncrement_mid77.CallObject(this));
            return r;
        }

        public java.lang.String getCounterReset()
        {
            var r = new java.lang.String(getCounterReset_mid78.CallObject(this));
            return r;
        }

        /// <summary>
        /// The Java method is named getCssFloat, and the lookup string must spell it exactly that
        /// way for the handle to resolve.
        /// </summary>
        public java.lang.String getCssFloat()
        {
            var r = new java.lang.String(getCssFloat_mid79.CallObject(this));
            return r;
        }

        public java.lang.String getCue()
        {
            var r = new java.lang.String(getCue_mid80.CallObject(this));
            return r;
        }

        public java.lang.String getCueAfter()
        {
            var r = new java.lang.String(getCueAfter_mid81.CallObject(this));
            return r;
        }

        public java.lang.String getCueBefore()
        {
            var r = new java.lang.String(getCueBefore_mid82.CallObject(this));
            return r;
        }

        public java.lang.String getDisplay()
        {
            var r = new java.lang.String(getDisplay_mid83.CallObject(this));
            return r;
        }

        public java.lang.String getElevation()
        {
            var r = new java.lang.String(getElevation_mid84.CallObject(this));
            return r;
        }

        public java.lang.String getEmptyCells()
        {
            var r = new java.lang.String(getEmptyCells_mid85.CallObject(this));
            return r;
        }

        public java.lang.String getFontSizeAdjust()
        {
            var r = new java.lang.String(getFontSizeAdjust_mid86.CallObject(this));
            return r;
        }

        public java.lang.String getFontStretch()
        {
            var r = new java.lang.String(getFontStretch_mid87.CallObject(this));
            return r;
        }

        public java.lang.String getFontStyle()
        {
            var r = new java.lang.String(getFontStyle_mid88.CallObject(this));
            return r;
        }

        public java.lang.String getFontVariant()
        {
            var r = new java.lang.String(getFontVariant_mid89.CallObject(this));
            return r;
        }

        public java.lang.String getFontWeight()
        {
            var r = new java.lang.String(getFontWeight_mid90.CallObject(this));
            return r;
        }

        public java.lang.String getLetterSpacing()
        {
            var r = new java.lang.String(getLetterSpacing_mid91.CallObject(this));
            return r;
        }

        public java.lang.String getLineHeight()
        {
            var r = new java.lang.String(getLineHeight_mid92.CallObject(this));
            return r;
        }

        public java.lang.String getListStyle()
        {
            var r = new java.lang.String(getListStyle_mid93.CallObject(this));
            return r;
        }

        public java.lang.String getListStyleImage()
        {
            var r = new java.lang.String(getListStyleImage_mid94.CallObject(this));
            return r;
        }

        public java.lang.String getListStylePosition()
        {
            var r = new java.lang.String(getListStylePosition_mid95.CallObject(this));
            return r;
        }

        public java.lang.String getListStyleType()
        {
            var r = new java.lang.String(getListStyleType_mid96.CallObject(this));
            return r;
        }

        public java.lang.String getMarginBottom()
        {
            var r = new java.lang.String(getMarginBottom_mid97.CallObject(this));
            return r;
        }

        public java.lang.String getMarginLeft()
        {
            var r = new java.lang.String(getMarginLeft_mid98.CallObject(this));
            return r;
        }

        public java.lang.String getMarginRight()
        {
            var r = new java.lang.String(getMarginRight_mid99.CallObject(this));
            return r;
        }

        public java.lang.String getMarginTop()
        {
            var r = new java.lang.String(getMarginTop_mid100.CallObject(this));
            return r;
        }

        public java.lang.String getMarkerOffset()
        {
            var r = new java.lang.String(getMarkerOffset_mid101.CallObject(this));
            return r;
        }

        public java.lang.String getMarks()
        {
            var r = new java.lang.String(getMarks_mid102.CallObject(this));
            return r;
        }

        public java.lang.String getMaxHeight()
        {
            var r = new java.lang.String(getMaxHeight_mid103.CallObject(this));
            return r;
        }

        public java.lang.String getMinHeight()
        {
            var r = new java.lang.String(getMinHeight_mid104.CallObject(this));
            return r;
        }

        /// <summary>
        /// Like every getter here it returns text, so a property whose values are numbers comes
        /// back as a string for the caller to parse.
        /// </summary>
        public java.lang.String getOrphans()
        {
            var r = new java.lang.String(getOrphans_mid105.CallObject(this));
            return r;
        }

        public java.lang.String getOutlineColor()
        {
            var r = new java.lang.String(getOutlineColor_mid106.CallObject(this));
            return r;
        }

        public java.lang.String getOutlineStyle()
        {
            var r = new java.lang.String(getOutlineStyle_mid107.CallObject(this));
            return r;
        }

        public java.lang.String getOutlineWidth()
        {
            var r = new java.lang.String(getOutlineWidth_mid108.CallObject(this));
            return r;
        }

        public java.lang.String getOverflow()
        {
            var r = new java.lang.String(getOverflow_mid109.CallObject(this));
            return r;
        }

        public java.lang.String getPaddingBottom()
        {
            var r = new java.lang.String(getPaddingBottom_mid110.CallObject(this));
            return r;
        }

        public java.lang.String getPaddingLeft()
        {
            var r = new java.lang.String(getPaddingLeft_mid111.CallObject(this));
            return r;
        }

        public java.lang.String getPaddingRight()
        {
            var r = new java.lang.String(getPaddingRight_mid112.CallObject(this));
            return r;
        }

        public java.lang.String getPaddingTop()
        {
            var r = new java.lang.String(getPaddingTop_mid113.CallObject(this));
            return r;
        }

        public java.lang.String getPageBreakAfter()
        {
            var r = new java.lang.String(getPageBreakAfter_mid114.CallObject(this));
            return r;
        }

        public java.lang.String getPageBreakBefore()
        {
            var r = new java.lang.String(getPageBreakBefore_mid115.CallObject(this));
            return r;
        }

        public java.lang.String getPageBreakInside()
        {
            var r = new java.lang.String(getPageBreakInside_mid116.CallObject(this));
            return r;
        }

        public java.lang.String getPause()
        {
            var r = new java.lang.String(getPause_mid117.CallObject(this));
            return r;
        }

        public java.lang.String getPauseAfter()
        {
            var r = new java.lang.String(getPauseAfter_mid118.CallObject(this));
            return r;
        }

        public java.lang.String getPauseBefore()
        {
            var r = new java.lang.String(getPauseBefore_mid119.CallObject(this));
            return r;
        }

        /// <summary>
        /// getPitchRange at 120 is separate from getPitch at 32 and has its own setter at 218.
        /// </summary>
        public java.lang.String getPitchRange()
        {
            var r = new java.lang.String(getPitchRange_mid120.CallObject(this));
            return r;
        }

        public java.lang.String getPlayDuring()
        {
            var r = new java.lang.String(getPlayDuring_mid121.CallObject(this));
            return r;
        }

        public java.lang.String getQuotes()
        {
            var r = new java.lang.String(getQuotes_mid122.CallObject(this));
            return r;
        }

        public java.lang.String getRichness()
        {
            var r = new java.lang.String(getRichness_mid123.CallObject(this));
            return r;
        }

        public java.lang.String getSpeak()
        {
            var r = new java.lang.String(getSpeak_mid124.CallObject(this));
            return r;
        }

        public java.lang.String getSpeakHeader()
        {
            var r = new java.lang.String(getSpeakHeader_mid125.CallObject(this));
            return r;
        }

        public java.lang.String getSpeakNumeral()
        {
            var r = new java.lang.String(getSpeakNumeral_mid126.CallObject(this));
            return r;
        }

        public java.lang.String getSpeakPunctuation()
        {
            var r = new java.lang.String(getSpeakPunctuation_mid127.CallObject(this));
            return r;
        }

        public java.lang.String getSpeechRate()
        {
            var r = new java.lang.String(getSpeechRate_mid128.CallObject(this));
            return r;
        }

        public java.lang.String getStress()
        {
            var r = new java.lang.String(getStress_mid129.CallObject(this));
            return r;
        }

        public java.lang.String getTableLayout()
        {
            var r = new java.lang.String(getTableLayout_mid130.CallObject(this));
            return r;
        }

        public java.lang.String getTextAlign()
        {
            var r = new java.lang.String(getTextAlign_mid131.CallObject(this));
            return r;
        }

        public java.lang.String getTextDecoration()
        {
            var r = new java.lang.String(getTextDecoration_mid132.CallObject(this));
            return r;
        }

        public java.lang.String getTextIndent()
        {
            var r = new java.lang.String(getTextIndent_mid133.CallObject(this));
            return r;
        }

        public java.lang.String getTextShadow()
        {
            var r = new java.lang.String(getTextShadow_mid134.CallObject(this));
            return r;
        }

        public java.lang.String getTextTransform()
        {
            var r = new java.lang.String(getTextTransform_mid135.CallObject(this));
            return r;
        }

        /// <summary>
        /// getTop at 136 is in the alphabetical run, while setTop was resolved early at 35.
        /// </summary>
        public java.lang.String getTop()
        {
            var r = new java.lang.String(getTop_mid136.CallObject(this));
            return r;
        }

        public java.lang.String getUnicodeBidi()
        {
            var r = new java.lang.String(getUnicodeBidi_mid137.CallObject(this));
            return r;
        }

        public java.lang.String getVerticalAlign()
        {
            var r = new java.lang.String(getVerticalAlign_mid138.CallObject(this));
            return r;
        }

        public java.lang.String getVisibility()
        {
            var r = new java.lang.String(getVisibility_mid139.CallObject(this));
            return r;
        }

        public java.lang.String getVoiceFamily()
        {
            var r = new java.lang.String(getVoiceFamily_mid140.CallObject(this));
            return r;
        }

        public java.lang.String getWhiteSpace()
        {
            var r = new java.lang.String(getWhiteSpace_mid141.CallObject(this));
            return r;
        }

        public java.lang.String getWidows()
        {
            var r = new java.lang.String(getWidows_mid142.CallObject(this));
            return r;
        }

        public java.lang.String getWordSpacing()
        {
            var r = new java.lang.String(getWordSpacing_mid143.CallObject(this));
            return r;
        }

        /// <summary>
        /// getZIndex at 144 ends the alphabetical getter run. The z-index value comes back as a
        /// string wrapper like every other getter's result.
        /// </summary>
        public java.lang.String getZIndex()
        {
            var r = new java.lang.String(getZIndex_mid144.CallObject(this));
            return r;
        }

        /// <summary>
        /// setAzimuth at 145 starts the alphabetical setter run. From here the setter methods
        /// follow the order of their handles up to setZIndex.
        /// </summary>
        public void setAzimuth(java.lang.String arg0)
        {
            setAzimuth_mid145.CallVoid(this, arg0);
        }

        public void setBackgroundAttachment(java.lang.String arg0)
        {
            setBackgroundAttachment_mid146.CallVoid(this, arg0);
        }

        public void setBackgroundColor(java.lang.String arg0)
        {
            setBackgroundColor_mid147.CallVoid(this, arg0);
        }

        public void setBackgroundImage(java.lang.String arg0)
        {
            setBackgroundImage_mid148.CallVoid(this, arg0);
        }

        public void setBackgroundPosition(java.lang.String arg0)
        {
            setBackgroundPosition_mid149.CallVoid(this, arg0);
        }

        public void setBackgroundRepeat(java.lang.String arg0)
        {
            setBackgroundRepeat_mid150.CallVoid(this, arg0);
        }

        public void setBorderBottom(java.lang.String arg0)
        {
            setBorderBottom_mid151.CallVoid(this, arg0);
        }

        public void setBorderBottomColor(java.lang.String arg0)
        {
            setBorderBottomColor_mid152.CallVoid(this, arg0);
        }

        public void setBorderBottomStyle(java.lang.String arg0)
        {
            setBorderBottomStyle_mid153.CallVoid(this, arg0);
        }

        public void setBorderBottomWidth(java.lang.String arg0)
        {
            setBorderBottomWidth_mid154.CallVoid(this, arg0);
        }

        public void setBorderCollapse(java.lang.String arg0)
        {
            setBorderCollapse_mid155.CallVoid(this, arg0);
        }

        public void setBorderLeft(java.lang.String arg0)
        {
            setBorderLeft_mid156.CallVoid(this, arg0);
        }

        public void setBorderLeftColor(java.lang.String arg0)
        {
            setBorderLeftColor_mid157.CallVoid(this, arg0);
        }

        public void setBorderLeftStyle(java.lang.String arg0)
        {
            setBorderLeftStyle_mid158.CallVoid(this, arg0);
        }

        public void setBorderLeftWidth(java.lang.String arg0)
        {
            setBorderLeftWidth_mid159.CallVoid(this, arg0);
        }

        public void setBorderRight(java.lang.String arg0)
        {
            setBorderRight_mid160.CallVoid(this, arg0);
        }

        public void setBorderRightColor(java.lang.String arg0)
        {
            setBorderRightColor_mid161.CallVoid(this, arg0);
        }

        public void setBorderRightStyle(java.lang.String arg0)
        {
            setBorderRightStyle_mid162.CallVoid(this, arg0);
        }

        public void setBorderRightWidth(java.lang.String arg0)
        {
            setBorderRightWidth_mid163.CallVoid(this, arg0);
        }

        public void setBorderSpacing(java.lang.String arg0)
        {
            setBorderSpacing_mid164.CallVoid(this, arg0);
        }

        /// <summary>
        /// setBorderStyle at 165 has its getter resolved last at 243, at the end of this class.
        /// </summary>
        public void setBorderStyle(java.lang.String arg0)
        {
            setBorderStyle_mid165.CallVoid(this, arg0);
        }

        public void setBorderTop(java.lang.String arg0)
        {
            setBorderTop_mid166.CallVoid(this, arg0);
        }

        public void setBorderTopColor(java.lang.String arg0)
        {
            setBorderTopColor_mid167.CallVoid(this, arg0);
        }

        public void setBorderTopStyle(java.lang.String arg0)
        {
            setBorderTopStyle_mid168.CallVoid(this, arg0);
        }

        public void setBorderTopWidth(java.lang.String arg0)
        {
            setBorderTopWidth_mid169.CallVoid(this, arg0);
        }

        /// <summary>
        /// setBorderWidth at 170 pairs with getBorderWidth at 242, near the end of this class.
        /// </summary>
        public void setBorderWidth(java.lang.String arg0)
        {
            setBorderWidth_mid170.CallVoid(this, arg0);
        }

        /// <summary>
        /// setBottom at 171 pairs with getBottom at 74, a difference of 97.
        /// </summary>
        public void setBottom(java.lang.String arg0)
        {
            setBottom_mid171.CallVoid(this, arg0);
        }

        public void setCaptionSide(java.lang.String arg0)
        {
            setCaptionSide_mid172.CallVoid(this, arg0);
        }

        public void setClear(java.lang.String arg0)
        {
            setClear_mid173.CallVoid(this, arg0);
        }

        public void setCounterIncrement(java.lang.String arg0)
        {
            setCounterIncrement_mid174.CallVoid(this, arg0);
        }

        public void setCounterReset(java.lang.String arg0)
        {
            setCounterReset_mid175.CallVoid(this, arg0);
        }

        public void setCssFloat(java.lang.String arg0)
        {
            setCssFloat_mid176.CallVoid(this, arg0);
        }

        public void setCue(java.lang.String arg0)
        {
            setCue_mid177.CallVoid(this, arg0);
        }

        public void setCueAfter(java.lang.String arg0)
        {
            setCueAfter_mid178.CallVoid(this, arg0);
        }

        public void setCueBefore(java.lang.String arg0)
        {
            setCueBefore_mid179.CallVoid(this, arg0);
        }

        public void setDisplay(java.lang.String arg0)
        {
            setDisplay_mid180.CallVoid(this, arg0);
        }

        public void setElevation(java.lang.String arg0)
        {
            setElevation_mid181.CallVoid(this, arg0);
        }

        public void setEmptyCells(java.lang.String arg0)
        {
            setEmptyCells_mid182.CallVoid(this, arg0);
        }

        public void setFontSizeAdjust(java.lang.String arg0)
        {
            setFontSizeAdjust_mid183.CallVoid(this, arg0);
        }

        public void setFontStretch(java.lang.String arg0)
        {
            setFontStretch_mid184.CallVoid(this, arg0);
        }

        public void setFontStyle(java.lang.String arg0)
        {
            setFontStyle_mid185.CallVoid(this, arg0);
        }

        public void setFontVariant(java.lang.String arg0)
        {
            setFontVariant_mid186.CallVoid(this, arg0);
        }

        public void setFontWeight(java.lang.String arg0)
        {
            setFontWeight_mid187.CallVoid(this, arg0);
        }

        public void setLetterSpacing(java.lang.String arg0)
        {
            setLetterSpacing_mid188.CallVoid(this, arg0);
        }

        public void setLineHeight(java.lang.String arg0)
        {
            setLineHeight_mid189.CallVoid(this, arg0);
        }

        public void setListStyle(java.lang.String arg0)
        {
            setListStyle_mid190.CallVoid(this, arg0);
        }

        public void setListStyleImage(java.lang.String arg0)
        {
            setListStyleImage_mid191.CallVoid(this, arg0);
        }

        public void setListStylePosition(java.lang.String arg0)
        {
            setListStylePosition_mid192.CallVoid(this, arg0);
        }

        public void setListStyleType(java.lang.String arg0)
        {
            setListStyleType_mid193.CallVoid(this, arg0);
        }

        public void setMarginBottom(java.lang.String arg0)
        {
            setMarginBottom_mid194.CallVoid(this, arg0);
        }

        public void setMarginLeft(java.lang.String arg0)
        {
            setMarginLeft_mid195.CallVoid(this, arg0);
        }

        public void setMarginRight(java.lang.String arg0)
        {
            setMarginRight_mid196.CallVoid(this, arg0);
        }

        public void setMarginTop(java.lang.String arg0)
        {
            setMarginTop_mid197.CallVoid(this, arg0);
        }

        public void setMarkerOffset(java.lang.String arg0)
        {
            setMarkerOffset_mid198.CallVoid(this, arg0);
        }

        public void setMarks(java.lang.String arg0)
        {
            setMarks_mid199.CallVoid(this, arg0);
        }

        public void setMaxHeight(java.lang.String arg0)
        {
            setMaxHeight_mid200.CallVoid(this, arg0);
        }

        public void setMinHeight(java.lang.String arg0)
        {
            setMinHeight_mid201.CallVoid(this, arg0);
        }

        public void setOrphans(java.lang.String arg0)
        {
            setOrphans_mid202.CallVoid(this, arg0);
        }

        /// <summary>
        /// setOutline at 203 pairs with getOutline at 25.
        /// </summary>
        public void setOutline(java.lang.String arg0)
        {
            setOutline_mid203.CallVoid(this, arg0);
        }

        public void setOutlineColor(java.lang.String arg0)
        {
            setOutlineColor_mid204.CallVoid(this, arg0);
        }

        public void setOutlineStyle(java.lang.String arg0)
        {
            setOutlineStyle_mid205.CallVoid(this, arg0);
        }

        public void setOutlineWidth(java.lang.String arg0)
        {
            setOutlineWidth_mid206.CallVoid(this, arg0);
        }

        public void setOverflow(java.lang.String arg0)
        {
            setOverflow_mid207.CallVoid(this, arg0);
        }

        public void setPaddingBottom(java.lang.String arg0)
        {
            setPaddingBottom_mid208.CallVoid(this, arg0);
        }

        public void setPaddingLeft(java.lang.String arg0)
        {
            setPaddingLeft_mid209.CallVoid(this, arg0);
        }

        public void setPaddingRight(java.lang.String arg0)
        {
            setPaddingRight_mid210.CallVoid(this, arg0);
        }

        public void setPaddingTop(java.lang.String arg0)
        {
            setPaddingTop_mid211.CallVoid(this, arg0);
        }

        public void setPageBreakAfter(java.lang.String arg0)
        {
            setPageBreakAfter_mid212.CallVoid(this, arg0);
        }

        public void setPageBreakBefore(java.lang.String arg0)
        {
            setPageBreakBefore_mid213.CallVoid(this, arg0);
        }

        public void setPageBreakInside(java.lang.String arg0)
        {
            setPageBreakInside_mid214.CallVoid(this, arg0);
        }

        public void setPause(java.lang.String arg0)
        {
            setPause_mid215.CallVoid(this, arg0);
        }

        public void setPauseAfter(java.lang.String arg0)
        {
            setPauseAfter_mid216.CallVoid(this, arg0);
        }

        public void setPauseBefore(java.lang.String arg0)
        {
            setPauseBefore_mid217.CallVoid(this, arg0);
        }

        public void setPitchRange(java.lang.String arg0)
        {
            setPitchRange_mid218.CallVoid(this, arg0);
        }

        public void setPlayDuring(java.lang.String arg0)
        {
            setPlayDuring_mid219.CallVoid(this, arg0);
        }

        public void setQuotes(java.lang.String arg0)
        {
            setQuotes_mid220.CallVoid(this, arg0);
        }

        public void setRichness(java.lang.String arg0)
        {
            setRichness_mid221.CallVoid(this, arg0);
        }

        public void setSpeak(java.lang.String arg0)
        {
            setSpeak_mid222.CallVoid(this, arg0);
        }

        public void setSpeakHeader(java.lang.String arg0)
        {
            setSpeakHeader_mid223.CallVoid(this, arg0);
        }

        public void setSpeakNumeral(java.lang.String arg0)
        {
            setSpeakNumeral_mid224.CallVoid(this, arg0);
        }

        public void setSpeakPunctuation(java.lang.String arg0)
        {
            setSpeakPunctuation_mid225.CallVoid(this, arg0);
        }

        public void setSpeechRate(java.lang.String arg0)
        {
            setSpeechRate_mid226.CallVoid(this, arg0);
        }

        public void setStress(java.lang.String arg0)
        {
            setStress_mid227.CallVoid(this, arg0);
        }

        public void setTableLayout(java.lang.String arg0)
        {
            setTableLayout_mid228.CallVoid(this, arg0);
        }

        public void setTextAlign(java.lang.String arg0)
        {
            setTextAlign_mid229.CallVoid(this, arg0);
        }

        public void setTextDecoration(java.lang.String arg0)
        {
            setTextDecoration_mid230.CallVoid(this, arg0);
        }

        public void setTextIndent(java.lang.String arg0)
        {
            setTextIndent_mid231.CallVoid(this, arg0);
        }

        public void setTextShadow(java.lang.String arg0)
        {
            setTextShadow_mid232.CallVoid(this, arg0);
        }

        public void setTextTransform(java.lang.String arg0)
        {
            setTextTransform_mid233.CallVoid(this, arg0);
        }

        public void setUnicodeBidi(java.lang.String arg0)
        {
            setUnicodeBidi_mid234.CallVoid(this, arg0);
        }

        public void setVerticalAlign(java.lang.String arg0)
        {
            setVerticalAlign_mid235.CallVoid(this, arg0);
        }

        public void setVisibility(java.lang.String arg0)
        {
            setVisibility_mid236.CallVoid(this, arg0);
        }

        public void setVoiceFamily(java.lang.String arg0)
        {
            setVoiceFamily_mid237.CallVoid(this, arg0);
        }

        public void setWhiteSpace(java.lang.String arg0)
        {
            setWhiteSpace_mid238.CallVoid(this, arg0);
        }

        public void setWidows(java.lang.String arg0)
        {
            setWidows_mid239.CallVoid(this, arg0);
        }

        public void setWordSpacing(java.lang.String arg0)
        {
            setWordSpacing_mid240.CallVoid(this, arg0);
        }

        /// <summary>
        /// setZIndex at 241 is the last setter. It takes a java.lang.String like every other
        /// setter, so numeric values must be passed as text.
        /// </summary>
        public void setZIndex(java.lang.String arg0)
        {
            setZIndex_mid241.CallVoid(this, arg0);
        }

        /// <summary>
        /// getBorderWidth at 242 comes after every setter. Its method body has the same shape as
        /// the other getters: invoke the handle on this, then wrap the result.
        /// </summary>
        public java.lang.String getBorderWidth()
        {
            // Throws nothing of its own. Any failure from CallObject passes through before the
            // wrapper is created.
            var r = new java.lang.String(getBorderWidth_mid242.CallObject(this));
            return r;
        }

        /// <summary>
        /// getBorderStyle at 243 is the final handle and pairs with setBorderStyle at 165.
        /// </summary>
        public java.lang.String getBorderStyle()
        {
            // A fresh java.lang.String wrapper is built on every call, just as in every other
            // getter here.
            var r = new java.lang.String(getBorderStyle_mid243.CallObject(this));
            return r;
        }


    }
}
