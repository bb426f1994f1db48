/*
 * Lets C# read and change a Java CSS primitive value through JNI. The static constructor first
 * fills 26 unit-type codes, 0 through 25, then resolves the Java type and eleven method handles
 * once. Each method forwards to its handle with this as the target. Numeric results come back
 * directly as short or float, while strings and nested values are wrapped in new C# wrappers of
 * the matching type. Callers pass the codes to the typed getters and setters to say which unit or
 * kind of value they mean.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace org.w3c.dom.css
{
    public unsafe sealed class CSSPrimitiveValueJNIImpl : java.lang.Object, CSSPrimitiveValue
    {
        private readonly static JClass clazz;
        /// <summary>
        /// These are static readonly fields, not const, so they cannot appear in switch case labels
        /// or attribute arguments; compare them with if instead.
        /// </summary>
        public readonly static short CSS_UNKNOWN, CSS_NUMBER, CSS_PERCENTAGE, CSS_EMS, CSS_EXS, CSS_PX, CSS_CM, CSS_MM, CSS_IN, CSS_PT, CSS_PC, CSS_DEG, CSS_RAD, CSS_GRAD, CSS_MS, CSS_S, CSS_HZ, CSS_KHZ, CSS_DIMENSION, CSS_STRING, CSS_URI, CSS_IDENT, CSS_ATTR, CSS_COUNTER, CSS_RECT, CSS_RGBCOLOR;
        private readonly static JMethod setStringValue_mid0, getStringValue_mid1, getPrimitiveType_mid2, getFloatValue_mid3, getCounterValue_mid4, getRGBColorValue_mid5, getRectValue_mid6, setFloatValue_mid7, getCssText_mid8, setCssText_mid9, getCssValueType_mid10;

        static CSSPrimitiveValueJNIImpl()
        {
            CSS_UNKNOWN = 0;
            CSS_NUMBER = 1;
            CSS_PERCENTAGE = 2;
            CSS_EMS = 3;
            CSS_EXS = 4;
            CSS_PX = 5;
            CSS_CM = 6;
            CSS_MM = 7;
            CSS_IN = 8;
            CSS_PT = 9;
            CSS_PC = 10;
            CSS_DEG = 11;
            CSS_RAD = 12;
            CSS_GRAD = 13;
            CSS_MS = 14;
            CSS_S = 15;
            CSS_HZ = 16;
            CSS_KHZ = 17;
            CSS_DIMENSION = 18;
            CSS_STRING = 19;
            CSS_URI = 20;
            CSS_IDENT = 21;
            CSS_ATTR = 22;
            CSS_COUNTER = 23;
            CSS_RECT = 24;
            CSS_RGBCOLOR = 25;
            // The name looked up is the CSSPrimitiveValue type itself, not an implementation
            // class.
            clazz = JClass.ForName("org/w3c/dom/css/CSSPrimitiveValue");
            setStringValue_mid0 = clazz.GetMethod("setStringValue", "(SLjava/lang/String;)V");
            getStringValue_mid1 = clazz.GetMethod("getStringValue", "()Ljava/lang/String;");
            getPrimitiveType_mid2 = clazz.GetMethod("getPrimitiveType", "()S");
            // The descriptor (S)F means a short unit code goes in and a float comes out.
            getFloatValue_mid3 = clazz.GetMethod("getFloatValue", "(S)F");
            getCounterValue_mid4 = clazz.GetMethod("getCounterValue", "()Lorg/w3c/dom/css/Counter;");
            getRGBColorValue_mid5 = clazz.GetMethod("getRGBColorValue", "()Lorg/w3c/dom/css/RGBColor;");
            getRectValue_mid6 = clazz.GetMethod("getRectValue", "()Lorg/w3c/dom/css/Rect;");
            setFloatValue_mid7 = clazz.GetMethod("setFloatValue", "(SF)V");
            getCssText_mid8 = clazz.GetMethod("getCssText", "()Ljava/lang/String;");
            setCssText_mid9 = clazz.GetMethod("setCssText", "(Ljava/lang/String;)V");
            getCssValueType_mid10 = clazz.GetMethod("getCssValueType", "()S");
        }

        public CSSPrimitiveValueJNIImpl(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }

        /// <summary>
        /// arg0 is a type code from the fields above, such as CSS_STRING (19) or CSS_URI (20), and
        /// arg1 is the new text.
        /// </summary>
        public void setStringValue(short arg0, java.lang.String arg1)
        {
            setStringValue_mid0.CallVoid(this, arg0, arg1);
        }

        public java.lang.String getStringValue()
        {
            return new java.lang.String(getStringValue_mid1.CallObject(this));
        }

        public short getPrimitiveType()
        {
            return getPrimitiveType_mid2.CallShort(this);
        }

        /// <summary>
        /// arg0 is the unit wanted for the result; for example, getFloatValue(CSS_PX) asks for the
        /// value in px, which is code 5.
        /// </summary>
        public float getFloatValue(short arg0)
        {
            return getFloatValue_mid3.CallFloat(this, arg0);
        }

        public Counter getCounterValue()
        {
            return new CounterJNIImpl(getCounterValue_mid4.CallObject(this));
        }

        public RGBColor getRGBColorValue()
        {
            return new RGBColorJNIImpl(getRGBColorValue_mid5.CallObject(this));
        }

        public Rect getRectValue()
        {
            return new RectJNIImpl(getRectValue_mid6.CallObject(this));
        }

        /// <summary>
        /// As with setStringValue, arg0 names the unit that the float arg1 is given in, for example
        /// CSS_PT (9).
        /// </summary>
        public void setFloatValue(short arg0, float arg1)
        {
            setFloatValue_mid7.CallVoid(this, arg0, arg1);
        }

        public java.lang.String getCssText()
        {
            return new java.lang.String(getCssText_mid8.CallObject(this));
        }

        public void setCssText(java.lang.String arg0)
        {
            setCssText_mid9.CallVoid(this, arg0);
        }

        public short getCssValueType()
        {
            return getCssValueType_mid10.CallShort(this);
        }
    }
}
