/*
 * Wraps the Java Modifier enum. values and valueOf are static and run without an instance, while
 * toString runs on a wrapped constant. Static handles are looked up with GetStaticMethod and
 * invoked with a null target.
 */
using System;
using Caffeine.Jni;

namespace javax.lang.model.element
{
    //package javax.lang.model.element

    public sealed class Modifier : java.lang.Enum
    {

		private static readonly JClass clazz;
		private static readonly JMethod values_mid0, valueOf_mid1, toString_mid2;

		static Modifier() {
			clazz = JClass.ForName("javax/lang/model/element/Modifier");
			
			values_mid0 = clazz.GetStaticMethod("values", "()[Ljavax/lang/model/element/Modifier;");
			valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljavax/lang/model/element/Modifier;");
			toString_mid2 = clazz.GetMethod("toString", "()Ljava/lang/String;");

		}

		protected Modifier(JConstructor ctr, params object[] args) : base(ctr, args) {}

		public Modifier (JObject other) : base(other) { }

		public static JClass JClass
		{
			get { return clazz; }
		}

	public static Modifier[] values(){
		// A null target is passed because values is static. The returned Java array is wrapped in
		// a JObjectArray and its Elements are cast to Modifier[].
		JObjectArray rsexpr0 = new JObjectArray(values_mid0.CallObject(null));
		return (Modifier[]) rsexpr0.Elements;
	}

	public static Modifier valueOf(java.lang.String arg0){
		// Each call wraps the result in a new Modifier, so two calls with the same name give two
		// separate C# wrapper objects.
		return new Modifier(valueOf_mid1.CallObject(null, arg0));
	}

	public override java.lang.String toString(){
		return new java.lang.String(toString_mid2.CallObject (this));
	}

	}
}
