/*
 * Wraps Java's javax/naming/directory/ModificationItem, which pairs an int operation code with an
 * Attribute. The static constructor resolves the class, its (int, Attribute) constructor and the
 * getter handles once. The public constructor builds a new Java object from these. Each getter
 * then calls that object and wraps what comes back.
 */
using System;
using java.io;
using Caffeine.Jni;

namespace javax.naming.directory {
	// This class represents a modification item for an attribute
	public class ModificationItem : java.lang.Object, java.io.Serializable {

		static ModificationItem(){
			clazz = JClass.ForName("javax/naming/directory/ModificationItem");
			ctor0 = clazz.GetConstructor("(ILjavax/naming/directory/Attribute;)V");
			getAttribute_mid0 = clazz.GetMethod("getAttribute", "()Ljavax/naming/directory/Attribute;");
			getModificationOp_mid1 = clazz.GetMethod("getModificationOp", "()I");
			toString_mid2 = clazz.GetMethod("toString", "()Ljava/lang/String;");
		}

		private readonly static JClass clazz;
		private readonly static JConstructor ctor0;
		private readonly static JMethod getAttribute_mid0;
		private readonly static JMethod getModificationOp_mid1;
		private readonly static JMethod toString_mid2;

		/// <summary>
		/// arg0 is the operation code and arg1 is the attribute, in the order the JNI descriptor
		/// "(ILjavax/naming/directory/Attribute;)V" requires.
		/// </summary>
		public ModificationItem(int arg0, Attribute arg1) : base(ctor0, arg0, arg1) {}
		protected ModificationItem(JConstructor ctr, params object[] args) : base(ctr, args) { }
		public ModificationItem(JObject other) : base(other) { }

		public static JClass JClass {
			get { return clazz;}
		}
		// Returns the modification attribute
		public virtual Attribute getAttribute(){
			// Wraps the returned reference in AttributeJNIImpl, so callers receive it through the
			// Attribute type.
			AttributeJNIImpl rc = new AttributeJNIImpl(getAttribute_mid0.CallObject(this));
			return rc;
		}
		// Retrieves the attribute modification operation to be performed
		public virtual int getModificationOp(){
			// Returns the int code as the Java object holds it. Nothing here maps it to a named
			// value.
			int rc = getModificationOp_mid1.CallInt(this);
			return rc;
		}
		public override java.lang.String toString(){
			java.lang.String rc = new java.lang.String(toString_mid2.CallObject(this));
			return rc;
		}
	}
}
