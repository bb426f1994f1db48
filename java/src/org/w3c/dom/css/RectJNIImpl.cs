/*
 * Gives C# access to a Java CSS Rect value through JNI, reading each of its four edges as a
 * CSSPrimitiveValue. The static constructor resolves the Java interface and the four getters once.
 * Each getter calls its JMethod on the wrapped object and wraps the result in a new
 * CSSPrimitiveValueJNIImpl. The edges are read by independent calls, so they may be read in any
 * order.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.css {
    public sealed class RectJNIImpl :  java.lang.Object, org.w3c.dom.css.Rect {
        private static readonly JClass clazz;
        private static readonly JMethod getLeft_mid0;
        private static readonly JMethod getRight_mid1;
        private static readonly JMethod getBottom_mid2;
        private static readonly JMethod getTop_mid3;
        /// <summary>
        /// All four descriptors take no arguments and return a CSSPrimitiveValue, so the getters
        /// differ only in which JMethod they call.
        /// </summary>
        static RectJNIImpl() {
            clazz = JClass.ForName("org/w3c/dom/css/Rect");
            getLeft_mid0 = clazz.GetMethod("getLeft", "()Lorg/w3c/dom/css/CSSPrimitiveValue;");
            getRight_mid1 = clazz.GetMethod("getRight", "()Lorg/w3c/dom/css/CSSPrimitiveValue;");
            getBottom_mid2 = clazz.GetMethod("getBottom", "()Lorg/w3c/dom/css/CSSPrimitiveValue;");
            getTop_mid3 = clazz.GetMethod("getTop", "()Lorg/w3c/dom/css/CSSPrimitiveValue;");
        }
        /// <summary>
        /// This is the only constructor, so a RectJNIImpl always wraps an existing Java Rect
        /// reference.
        /// </summary>
        public RectJNIImpl (JObject other) : base(other) {
            return;
        }
        public static JClass JClass { 
            get {
                return clazz;
            }
        }
        /// <summary>
        /// Each call builds a new wrapper, so two calls for the same edge give two distinct C#
        /// objects.
        /// </summary>
        public org.w3c.dom.css.CSSPrimitiveValue getLeft () {
            org.w3c.dom.css.CSSPrimitiveValueJNIImpl ret = new org.w3c.dom.css.CSSPrimitiveValueJNIImpl(getLeft_mid0.CallObject(this));
            return ret;
        }
        public org.w3c.dom.css.CSSPrimitiveValue getRight () {
            org.w3c.dom.css.CSSPrimitiveValueJNIImpl ret = new org.w3c.dom.css.CSSPrimitiveValueJNIImpl(getRight_mid1.CallObject(this));
            return ret;
        }
        public org.w3c.dom.css.CSSPrimitiveValue getBottom () {
            org.w3c.dom.css.CSSPrimitiveValueJNIImpl ret = new org.w3c.dom.css.CSSPrimitiveValueJNIImpl(getBottom_mid2.CallObject(this));
            return ret;
        }
        public org.w3c.dom.css.CSSPrimitiveValue getTop () {
            org.w3c.dom.css.CSSPrimitiveValueJNIImpl ret = new org.w3c.dom.css.CSSPrimitiveValueJNIImpl(getTop_mid3.CallObject(this));
            return ret;
        }
    }
}
