/*
 * Exposes java.text.AttributedString to C# through JNI. The static constructor resolves five
 * constructors and six methods once by descriptor. Public constructors select one of those
 * constructors, methods call their ID on this Java object, and returned iterators are wrapped as
 * AttributedCharacterIteratorJNIImpl. AttributedCharacterIterator_Attribute arrays correspond to
 * the Java AttributedCharacterIterator$Attribute[] in the descriptors, where $ marks the nested
 * Attribute class.
 */
using Caffeine.Jni;
using java.lang;
using java.util;
using java.text;

namespace java.text {
    public class AttributedString : Object {
        static readonly JClass clazz;

        static readonly JConstructor ctor0;
        static readonly JConstructor ctor1;
        static readonly JConstructor ctor2;
        static readonly JConstructor ctor3;
        static readonly JConstructor ctor4;

        static readonly JMethod getIterator_mid0;
        static readonly JMethod getIterator_mid1;
        static readonly JMethod getIterator_mid2;
        static readonly JMethod addAttribute_mid3;
        static readonly JMethod addAttribute_mid4;
        static readonly JMethod addAttributes_mid5;

        static AttributedString() {
            clazz = JClass.ForName("java/text/AttributedString");

            // In descriptors, II is two Java ints and [ marks an array. So ctor0 takes an
            // iterator, a begin and end index as in the Java API, and an attribute array.
            ctor0 = clazz.GetConstructor("(Ljava/text/AttributedCharacterIterator;II[Ljava/text/AttributedCharacterIterator$Attribute;)V");
            ctor1 = clazz.GetConstructor("(Ljava/text/AttributedCharacterIterator;II)V");
            ctor2 = clazz.GetConstructor("(Ljava/text/AttributedCharacterIterator;)V");
            ctor3 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor4 = clazz.GetConstructor("(Ljava/lang/String;Ljava/util/Map;)V");

            getIterator_mid0 = clazz.GetMethod("getIterator", "([Ljava/text/AttributedCharacterIterator$Attribute;II)Ljava/text/AttributedCharacterIterator;");
            getIterator_mid1 = clazz.GetMethod("getIterator", "()Ljava/text/AttributedCharacterIterator;");
            getIterator_mid2 = clazz.GetMethod("getIterator", "([Ljava/text/AttributedCharacterIterator$Attribute;)Ljava/text/AttributedCharacterIterator;");
            addAttribute_mid3 = clazz.GetMethod("addAttribute", "(Ljava/text/AttributedCharacterIterator$Attribute;Ljava/lang/Object;)V");
            addAttribute_mid4 = clazz.GetMethod("addAttribute", "(Ljava/text/AttributedCharacterIterator$Attribute;Ljava/lang/Object;II)V");
            addAttributes_mid5 = clazz.GetMethod("addAttributes", "(Ljava/util/Map;II)V");
        }

        /// <summary>
        /// Here the attribute array is one of several arguments, so it stays a single element of
        /// the forwarded argument list.
        /// </summary>
        public AttributedString(AttributedCharacterIterator arg0, int arg1, int arg2, AttributedCharacterIterator_Attribute[] arg3)
            : base(ctor0, arg0, arg1, arg2, arg3) { }
        public AttributedString(AttributedCharacterIterator arg0, int arg1, int arg2)
            : base(ctor1, arg0, arg1, arg2) { }
        public AttributedString(AttributedCharacterIterator arg0)
            : base(ctor2, arg0) { }
        public AttributedString(String/*!*/ arg0)
            : base(ctor3, arg0) { }
        public AttributedString(String/*!*/ arg0, Map/*!*/ arg1)
            : base(ctor4, arg0, arg1) { }

        protected AttributedString(JConstructor ctr, params object[] args)
            : base(ctr, args) {
        }

        public AttributedString(JObject other)
            : base(other) {
        }

        public static JClass JClass { get { return clazz; } }

        public virtual AttributedCharacterIterator getIterator(AttributedCharacterIterator_Attribute[] arg0, int arg1, int arg2) {
            return new AttributedCharacterIteratorJNIImpl(getIterator_mid0.CallObject(this, arg0, arg1, arg2));
        }

        public virtual AttributedCharacterIterator getIterator() {
            return new AttributedCharacterIteratorJNIImpl(getIterator_mid1.CallObject(this));
        }

        /// <summary>
        /// The array is wrapped in new object[] { arg0 } because a reference-type array is itself
        /// convertible to object[]. Passed bare to the params parameter, it would be spread into
        /// one argument per attribute instead of forming one Java array.
        /// </summary>
        public virtual AttributedCharacterIterator getIterator(AttributedCharacterIterator_Attribute[] arg0) {
            return new AttributedCharacterIteratorJNIImpl(getIterator_mid2.CallObject(this, new object[] { arg0 }));
        }

        public virtual void addAttribute(AttributedCharacterIterator_Attribute arg0, java.lang.Object arg1) {
            addAttribute_mid3.CallVoid(this, arg0, arg1);
        }

        /// <summary>
        /// The two ints follow the attribute and value in descriptor order. As in the Java API,
        /// they give the begin and end of the character range the attribute covers.
        /// </summary>
        public virtual void addAttribute(AttributedCharacterIterator_Attribute arg0, java.lang.Object arg1, int arg2, int arg3) {
            addAttribute_mid4.CallVoid(this, arg0, arg1, arg2, arg3);
        }

        /// <summary>
        /// Applies every entry of the Map to the given range in one Java call, rather than one
        /// addAttribute call per key.
        /// </summary>
        public virtual void addAttributes(Map/*!*/ arg0, int arg1, int arg2) {
            addAttributes_mid5.CallVoid(this, arg0, arg1, arg2);
        }
        
    }
}
