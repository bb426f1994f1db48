/*
 * Proxies a Java serialization class descriptor through JNI. The static constructor resolves the
 * class and its method handles once. Instance methods call through this reference, while lookup
 * and lookupAny are static and call with a null receiver. Each result is wrapped in the managed
 * proxy of its Java type: strings, fields, classes and further descriptors.
 */
using System;

using Caffeine;
using Caffeine.Jni;
using java.lang;

namespace java.io
{
	public class ObjectStreamClass : java.lang.Object, java.io.Serializable
	{
		private static readonly JClass clazz;
		private static readonly JMethod getName_mid0;
		private static readonly JMethod getField_mid1;
		private static readonly JMethod getFields_mid2;
		private static readonly JMethod forClass_mid3;
		private static readonly JMethod lookup_mid4;
		private static readonly JMethod getSerialVersionUID_mid5;
		private static readonly JMethod lookupAny_mid6;
		private static readonly JMethod toString_mid7;

		static ObjectStreamClass()
		{
			clazz = JClass.ForName("java/io/ObjectStreamClass");
			getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
			getField_mid1 = clazz.GetMethod("getField", "(Ljava/lang/String;)Ljava/io/ObjectStreamField;");
			getFields_mid2 = clazz.GetMethod("getFields", "()[Ljava/io/ObjectStreamField;");
			forClass_mid3 = clazz.GetMethod("forClass", "()Ljava/lang/Class;");
			// GetStaticMethod instead of GetMethod, because lookup is static on the Java side; the
			// call in lookup passes null as the receiver to match.
			lookup_mid4 = clazz.GetStaticMethod("lookup", "(Ljava/lang/Class;)Ljava/io/ObjectStreamClass;");
			getSerialVersionUID_mid5 = clazz.GetMethod("getSerialVersionUID", "()J");
			lookupAny_mid6 = clazz.GetStaticMethod("lookupAny", "(Ljava/lang/Class;)Ljava/io/ObjectStreamClass;");
			toString_mid7 = clazz.GetMethod("toString", "()Ljava/lang/String;");
		}

		protected ObjectStreamClass(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public ObjectStreamClass(JObject other) : base(other) {}

		public static JClass JClass { get { return clazz; } }

		public virtual java.lang.String getName()
		{
			java.lang.String ret = new java.lang.String(getName_mid0.CallObject(this));
			return ret;
		}

		public virtual java.io.ObjectStreamField getField(java.lang.String arg0)
		{
			ObjectStreamField ret = new ObjectStreamField(getField_mid1.CallObject(this, arg0));
			return ret;
		}

		public virtual ObjectStreamField[] getFields()
		{
			// The field array comes back as a JObjectArray, and its Elements are cast straight to
			// ObjectStreamField[] with no per-element wrapping in this method.
			var ret = new JObjectArray(getFields_mid2.CallObject(this));
			return (ObjectStreamField[]) ret.Elements;
		}

		public virtual java.lang.Class forClass()
		{
			java.lang.Class ret = new java.lang.Class(forClass_mid3.CallObject(this));
			return ret;
		}

		public static java.io.ObjectStreamClass lookup(java.lang.Class arg0)
		{
			ObjectStreamClass ret = new ObjectStreamClass(lookup_mid4.CallObject(null, arg0));
			return ret;
		}

		public virtual long getSerialVersionUID()
		{
			// The "J" in the descriptor marks a Java long, which CallLong returns as a 64-bit C#
			// long.
			var ret = getSerialVersionUID_mid5.CallLong(this);
			return ret;
		}

		public static java.io.ObjectStreamClass lookupAny(java.lang.Class arg0)
		{
			// Same static call shape as lookup, but through the separate handle resolved from the
			// lookupAny name.
			ObjectStreamClass ret = new ObjectStreamClass(lookupAny_mid6.CallObject(null, arg0));
			return ret;
		}

		public override java.lang.String toString()
		{
			// Overrides the managed toString so that it runs the Java toString of the wrapped
			// object through JNI.
			java.lang.String ret = new java.lang.String(toString_mid7.CallObject(this));
			return ret;
		}
	}
}
