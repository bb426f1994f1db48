/*
 * Proxies a Java description of one serializable field: its name, its type and whether it is
 * written unshared. The constructors create the Java object from a name and a Class. Every query
 * is a JNI call on cached method IDs that the static constructor resolves once. Object results,
 * such as names and types, are rewrapped in String or Class proxies on return.
 */
using System;
using Caffeine.Jni;
using Class = java.lang.Class;
using Comparable = java.lang.Comparable;
using Object = java.lang.Object;
using String = java.lang.String;

namespace java.io {

        public class ObjectStreamField : Object, Comparable
        {
                private static readonly JClass clazz;
                private static readonly JConstructor ctor0;
                private static readonly JConstructor ctor1;
                private static readonly JMethod isPrimitive_mid0;
                private static readonly JMethod compareTo_mid1;
                private static readonly JMethod getName_mid2;
                private static readonly JMethod getType_mid3;
                private static readonly JMethod getOffset_mid4;
                private static readonly JMethod getTypeCode_mid5;
                private static readonly JMethod getTypeString_mid6;
                private static readonly JMethod isUnshared_mid7;
                private static readonly JMethod toString_mid8;

                static ObjectStreamField()
                {
                        clazz = JClass.ForName("java/io/ObjectStreamField");
                        // The signature is (String, Class, boolean). The boolean is the unshared
                        // flag that isUnshared later returns, while ctor1 leaves it false.
                        ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Class;Z)V");
                        ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Class;)V");
                        isPrimitive_mid0 = clazz.GetMethod("isPrimitive", "()Z");
                        compareTo_mid1 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
                        getName_mid2 = clazz.GetMethod("getName", "()Ljava/lang/String;");
                        getType_mid3 = clazz.GetMethod("getType", "()Ljava/lang/Class;");
                        getOffset_mid4 = clazz.GetMethod("getOffset", "()I");
                        getTypeCode_mid5 = clazz.GetMethod("getTypeCode", "()C");
                        getTypeString_mid6 = clazz.GetMethod("getTypeString", "()Ljava/lang/String;");
                        isUnshared_mid7 = clazz.GetMethod("isUnshared", "()Z");
                        toString_mid8 = clazz.GetMethod("toString", "()Ljava/lang/String;");
                }

                public ObjectStreamField(String arg0, Class arg1, bool arg2) : base(ctor0, arg0, arg1, arg2) { }
                public ObjectStreamField(String arg0, Class arg1) : base(ctor1, arg0, arg1) { }

                protected ObjectStreamField(JConstructor ctr, params object[] args) : base(ctr, args) { }
                public ObjectStreamField(JObject other) : base(other) { }

                public static new JClass JClass
                {
                        get { return clazz; }
                }

                public virtual bool isPrimitive()
                {
                        return isPrimitive_mid0.CallBoolean(this);
                }
                /// <summary>
                /// Java orders primitive fields before object fields and then by name, so an int
                /// field "z" sorts ahead of a String field "a".
                /// </summary>
                public virtual int compareTo(Object arg0)
                {
                        return compareTo_mid1.CallInt(this, arg0);
                }
                public virtual String getName()
                {
                        return new String(getName_mid2.CallObject(this));
                }
                /// <summary>
                /// Wraps the field's Java Class in a new Class proxy on each call.
                /// </summary>
                public virtual Class getType()
                {
                        return new Class(getType_mid3.CallObject(this));
                }
                public virtual int getOffset()
                {
                        return getOffset_mid4.CallInt(this);
                }
                /// <summary>
                /// JNI type C is a 16-bit UTF-16 unit, which matches C# char. The codes follow JVM
                /// descriptors, for example 'I' for int, 'L' for objects and '[' for arrays.
                /// </summary>
                public virtual char getTypeCode()
                {
                        return getTypeCode_mid5.CallChar(this);
                }
                /// <summary>
                /// For object fields this is the full JVM type descriptor, such as
                /// "Ljava/lang/String;"; each call builds a new String wrapper.
                /// </summary>
                public virtual String getTypeString()
                {
                        return new String(getTypeString_mid6.CallObject(this));
                }
                public virtual bool isUnshared()
                {
                        return isUnshared_mid7.CallBoolean(this);
                }
                public override String toString()
                {
                        return new String(toString_mid8.CallObject(this));
                }
        }
}
