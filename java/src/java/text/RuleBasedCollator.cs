/*
 * Binds the Java collator java/text/RuleBasedCollator and the internal helper java/text/EntryPair
 * for use from C#. Each class resolves its Java class, constructors and methods once in its static
 * constructor. A method that takes arguments copies them into an object array in descriptor order
 * and invokes the cached handle on this object. Any returned reference is wrapped in a fresh C#
 * wrapper, so repeated calls yield distinct C# objects over Java results.
 */
using System;
using Caffeine.Jni;

namespace java.text {
    public class RuleBasedCollator : Collator {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod getRules_mid0;
        private static readonly JMethod getCollationElementIterator_mid1;
        private static readonly JMethod getCollationElementIterator_mid2;
        private static readonly JMethod equals_mid3;
        private static readonly JMethod hashCode_mid4;
        private static readonly JMethod clone_mid5;
        private static readonly JMethod compare_mid6;
        private static readonly JMethod getCollationKey_mid7;
        /// <summary>
        /// This runs once before first use. If any lookup throws here, the type cannot be
        /// initialized and every later use of the class fails. Each descriptor must therefore match
        /// a member of the loaded Java class exactly.
        /// </summary>
        static RuleBasedCollator() {
            clazz = JClass.ForName("java/text/RuleBasedCollator");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            getRules_mid0 = clazz.GetMethod("getRules", "()Ljava/lang/String;");
            getCollationElementIterator_mid1 = clazz.GetMethod("getCollationElementIterator", "(Ljava/lang/String;)Ljava/text/CollationElementIterator;");
            getCollationElementIterator_mid2 = clazz.GetMethod("getCollationElementIterator", "(Ljava/text/CharacterIterator;)Ljava/text/CollationElementIterator;");
            equals_mid3 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            hashCode_mid4 = clazz.GetMethod("hashCode", "()I");
            clone_mid5 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
            compare_mid6 = clazz.GetMethod("compare", "(Ljava/lang/String;Ljava/lang/String;)I");
            getCollationKey_mid7 = clazz.GetMethod("getCollationKey", "(Ljava/lang/String;)Ljava/text/CollationKey;");
        }

        /// <summary>
        /// Creates a new Java collator from a rules string through the (String) constructor. Java
        /// rejects rules it cannot parse.
        /// </summary>
        public RuleBasedCollator(java.lang.String arg0) : base(ctor0, new object[]{arg0}) { }
        /// <summary>
        /// Lets subclasses supply their own constructor handle and arguments instead of ctor0.
        /// </summary>
        protected RuleBasedCollator(JConstructor ctr, params object[] args) : base(ctr, args) { }
        /// <summary>
        /// Wraps an existing Java reference without creating a new Java object.
        /// </summary>
        public RuleBasedCollator(JObject other) : base(other) { }
        public static JClass JClass { get { return clazz; } }
        public virtual java.lang.String getRules() { java.lang.String _res = new java.lang.String(getRules_mid0.CallObject(this)); return _res; }
        /// <summary>
        /// The two overloads differ only in their descriptors, String versus CharacterIterator. C#
        /// overload resolution on the argument type picks which cached handle is called.
        /// </summary>
        public virtual CollationElementIterator getCollationElementIterator(java.lang.String arg0) { JMethod _m1 = getCollationElementIterator_mid1; RuleBasedCollator _this = this; CollationElementIterator _res; var _args = new object[1]; _args[0] = arg0; _res = new CollationElementIterator(_m1.CallObject(_this, _args)); return _res; }
        public virtual CollationElementIterator getCollationElementIterator(CharacterIterator arg0) { JMethod _m2 = getCollationElementIterator_mid2; RuleBasedCollator _this = this; CollationElementIterator _res; var _args = new object[1]; _args[0] = arg0; _res = new CollationElementIterator(_m2.CallObject(_this, _args)); return _res; }
        public override bool equals(java.lang.Object arg0) { JMethod _m3 = equals_mid3; RuleBasedCollator _this = this; bool _res; var _args = new object[1]; _args[0] = arg0; _res = _m3.CallBoolean(_this, _args); return _res; }
        public override int hashCode() { int _res = hashCode_mid4.CallInt(this); return _res; }
        /// <summary>
        /// Java's copy is a collator, but it comes back as a plain java.lang.Object wrapper, not as
        /// a RuleBasedCollator.
        /// </summary>
        public override java.lang.Object clone() { java.lang.Object _res = new java.lang.Object(clone_mid5.CallObject(this)); return _res; }
        /// <summary>
        /// The two strings go into the array in order. compare(x, y) is negative when x sorts
        /// before y under this collator's rules, zero when they are equal, and swapping the
        /// arguments flips the sign.
        /// </summary>
        public override int compare(java.lang.String arg0, java.lang.String arg1) { JMethod _m6 = compare_mid6; RuleBasedCollator _this = this; int _res; var _args = new object[2]; _args[0] = arg0; _args[1] = arg1; _res = _m6.CallInt(_this, _args); return _res; }
        /// <summary>
        /// The result is wrapped as CollationKeyJNIImpl rather than CollationKey itself and is
        /// returned through the CollationKey return type.
        /// </summary>
        public override CollationKey getCollationKey(java.lang.String arg0) { JMethod _m7 = getCollationKey_mid7; RuleBasedCollator _this = this; CollationKeyJNIImpl _res; var _args = new object[1]; _args[0] = arg0; _res = new CollationKeyJNIImpl(_m7.CallObject(_this, _args)); return _res; }
    }

    /// <summary>
    /// Binds only the two Java constructors, (String, int) and (String, int, boolean). No methods
    /// are resolved, so from C# an EntryPair can be created or wrapped but not queried.
    /// </summary>
    internal sealed class EntryPair : java.lang.Object {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        static EntryPair() {
            clazz = JClass.ForName("java/text/EntryPair");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;I)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;IZ)V");
        }

        public EntryPair(java.lang.String arg0, int arg1) : base(ctor0, new object[]{arg0, arg1}) { }
        public EntryPair(java.lang.String arg0, int arg1, bool arg2) : base(ctor1, new object[]{arg0, arg1, arg2}) { }
        private EntryPair(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public EntryPair(JObject other) : base(other) { }
        public static JClass JClass { get { return clazz; } }
    }
}
