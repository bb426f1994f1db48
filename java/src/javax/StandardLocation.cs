/*
 * Holds JNI proxy classes for the Java enum javax.tools.StandardLocation and for
 * javax.naming.NamingException with four of its subclasses. Each class resolves its Java class and
 * its constructor or method handles in a static constructor. Each wrapper method calls a handle on
 * the wrapped Java object and wraps any object result in a C# proxy. The exception subclasses
 * declare no methods of their own. They load only their own constructors and pass them up through
 * the protected (JConstructor, params object[]) constructor, so a Java object of the subclass type
 * is created while NamingException's handles serve every inherited call.
 */
using System;
using Caffeine.Jni;
namespace javax
{
	namespace tools {
		public sealed class StandardLocation: java.lang.Enum, JavaFileManager_Location {
			private static readonly JClass clazz;
			private static readonly JMethod values_mid0;
			private static readonly JMethod valueOf_mid1;
			private static readonly JMethod getName_mid2;
			private static readonly JMethod isOutputLocation_mid3;
			private static readonly JMethod locationFor_mid4;

			static StandardLocation() {
				clazz = JClass.ForName("javax/tools/StandardLocation");
				// values, valueOf and locationFor are static in Java, so they are resolved with
				// GetStaticMethod and called below with a null receiver.
				values_mid0 = clazz.GetStaticMethod("values", "()[Ljavax/tools/StandardLocation;");
				valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljavax/tools/StandardLocation;");
				getName_mid2 = clazz.GetMethod("getName", "()Ljava/lang/String;");
				isOutputLocation_mid3 = clazz.GetMethod("isOutputLocation", "()Z");
				// The descriptor names the nested Java type JavaFileManager$Location, which the C#
				// side spells JavaFileManager_Location.
				locationFor_mid4 = clazz.GetStaticMethod("locationFor", "(Ljava/lang/String;)Ljavax/tools/JavaFileManager$Location;");
			}

			protected StandardLocation(JConstructor ctr, params object[] args) : base(ctr, args) {}

		    /// <summary>
		    /// Hides Enum.JClass, so StandardLocation.JClass yields the
		    /// javax/tools/StandardLocation class rather than java/lang/Enum; each exception class
		    /// below does the same for its own class.
		    /// </summary>
		    public static JClass JClass { get { return clazz; } }

			public StandardLocation(Caffeine.Jni.JObject other) : base(other) {}

			/// <summary>
			/// Each call asks the JVM for a new array of the constants, and no array is cached on
			/// the C# side.
			/// </summary>
			public static StandardLocation[] values() {
				StandardLocation[] return_ = (StandardLocation[]) new JObjectArray(values_mid0.CallObject(null)).Elements;
				return return_;
			}
			public static StandardLocation valueOf(java.lang.String arg0) {
				// Unlike Enum.valueOf, this takes only the constant's name because the Java method
				// is bound to StandardLocation, so the result can be wrapped as StandardLocation
				// directly.
				StandardLocation return_ = new StandardLocation(valueOf_mid1.CallObject(null, arg0));
				return return_;
			}
			public java.lang.String getName() {
				java.lang.String return_ = new java.lang.String(getName_mid2.CallObject(this));
				return return_;
			}
			public bool isOutputLocation() {
				bool return_ = isOutputLocation_mid3.CallBoolean(this);
				return return_;
			}
			public static JavaFileManager_Location locationFor(java.lang.String arg0) {
				// The result may be any Location implementation, so it is wrapped in
				// JavaFileManager_LocationJNIImpl rather than as a StandardLocation.
				JavaFileManager_Location return_ = new javax.tools.JavaFileManager_LocationJNIImpl(locationFor_mid4.CallObject(null, arg0));
				return return_;
			}
		}
	}
	namespace naming {
		public class NamingException: java.lang.Exception {
			private static readonly JClass clazz;
			/// <summary>
			/// ctor0 and ctor1 are numbered by lookup order, not by signature. Here ctor0 takes a
			/// String, but in LimitExceededException and TimeLimitExceededException ctor0 is the
			/// no-argument constructor, so match constructors by descriptor when editing.
			/// </summary>
			private static readonly JConstructor ctor0;
			private static readonly JConstructor ctor1;
			private static readonly JMethod toString_mid0;
			private static readonly JMethod setRootCause_mid1;
			private static readonly JMethod getRemainingName_mid2;
			private static readonly JMethod getResolvedObj_mid3;
			private static readonly JMethod getRootCause_mid4;
			private static readonly JMethod setRemainingName_mid5;
			private static readonly JMethod appendRemainingComponent_mid6;
			private static readonly JMethod appendRemainingName_mid7;
			private static readonly JMethod getExplanation_mid8;
			private static readonly JMethod getResolvedName_mid9;
			private static readonly JMethod setResolvedName_mid10;
			private static readonly JMethod setResolvedObj_mid11;
			private static readonly JMethod getCause_mid12;
			private static readonly JMethod initCause_mid13;
			private static readonly JMethod toString_mid14;

			static NamingException() {
				clazz = JClass.ForName("javax/naming/NamingException");
				ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
				ctor1 = clazz.GetConstructor("()V");
				// Two Java toString overloads are resolved and told apart only by descriptor: (Z)
				// takes a boolean and backs toString(bool), while toString_mid14 is the
				// no-argument override.
				toString_mid0 = clazz.GetMethod("toString", "(Z)Ljava/lang/String;");
				setRootCause_mid1 = clazz.GetMethod("setRootCause", "(Ljava/lang/Throwable;)V");
				getRemainingName_mid2 = clazz.GetMethod("getRemainingName", "()Ljavax/naming/Name;");
				getResolvedObj_mid3 = clazz.GetMethod("getResolvedObj", "()Ljava/lang/Object;");
				getRootCause_mid4 = clazz.GetMethod("getRootCause", "()Ljava/lang/Throwable;");
				setRemainingName_mid5 = clazz.GetMethod("setRemainingName", "(Ljavax/naming/Name;)V");
				appendRemainingComponent_mid6 = clazz.GetMethod("appendRemainingComponent", "(Ljava/lang/String;)V");
				appendRemainingName_mid7 = clazz.GetMethod("appendRemainingName", "(Ljavax/naming/Name;)V");
				getExplanation_mid8 = clazz.GetMethod("getExplanation", "()Ljava/lang/String;");
				getResolvedName_mid9 = clazz.GetMethod("getResolvedName", "()Ljavax/naming/Name;");
				setResolvedName_mid10 = clazz.GetMethod("setResolvedName", "(Ljavax/naming/Name;)V");
				setResolvedObj_mid11 = clazz.GetMethod("setResolvedObj", "(Ljava/lang/Object;)V");
				getCause_mid12 = clazz.GetMethod("getCause", "()Ljava/lang/Throwable;");
				initCause_mid13 = clazz.GetMethod("initCause", "(Ljava/lang/Throwable;)Ljava/lang/Throwable;");
				toString_mid14 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			}

			/// <summary>
			/// Each public constructor creates a new Java NamingException through its handle,
			/// whereas the JObject constructor below only adopts an existing Java object.
			/// </summary>
			public NamingException(java.lang.String arg0) : base(ctor0, arg0) {}
			public NamingException() : base(ctor1) {}

			/// <summary>
			/// Subclasses pass their own constructor handle here, so the created Java object has
			/// the subclass type and still uses NamingException's method handles.
			/// </summary>
			protected NamingException(JConstructor ctr, params object[] args) : base(ctr, args) {}

		    public static JClass JClass { get { return clazz; } }

			public NamingException(Caffeine.Jni.JObject other) : base(other) {}

			public virtual java.lang.String toString(bool arg0) {
				java.lang.String return_ = new java.lang.String(toString_mid0.CallObject(this, arg0));
				return return_;
			}
			public virtual void setRootCause(java.lang.Throwable arg0) {
				setRootCause_mid1.CallVoid(this, arg0);
			}
			public virtual Name getRemainingName() {
				Name return_ = new javax.naming.NameJNIImpl(getRemainingName_mid2.CallObject(this));
				return return_;
			}
			public virtual java.lang.Object getResolvedObj() {
				// The resolved object has no known type here, so it comes back as a plain
				// java.lang.Object proxy.
				java.lang.Object return_ = new java.lang.Object(getResolvedObj_mid3.CallObject(this));
				return return_;
			}
			public virtual java.lang.Throwable getRootCause() {
				java.lang.Throwable return_ = new java.lang.Throwable(getRootCause_mid4.CallObject(this));
				// The root cause is wrapped as a plain Throwable proxy, not as a more specific C#
				// class, so C# type checks against classes such as NamingException will not match
				// it.
				return return_;
			}
			public virtual void setRemainingName(Name arg0) {
				setRemainingName_mid5.CallVoid(this, arg0);
			}
			public virtual void appendRemainingComponent(java.lang.String arg0) {
				appendRemainingComponent_mid6.CallVoid(this, arg0);
			}
			public virtual void appendRemainingName(Name arg0) {
				appendRemainingName_mid7.CallVoid(this, arg0);
			}
			public virtual java.lang.String getExplanation() {
				java.lang.String return_ = new java.lang.String(getExplanation_mid8.CallObject(this));
				return return_;
			}
			public virtual Name getResolvedName() {
				Name return_ = new javax.naming.NameJNIImpl(getResolvedName_mid9.CallObject(this));
				return return_;
			}
			public virtual void setResolvedName(Name arg0) {
				setResolvedName_mid10.CallVoid(this, arg0);
			}
			public virtual void setResolvedObj(java.lang.Object arg0) {
				setResolvedObj_mid11.CallVoid(this, arg0);
			}
			/// <summary>
			/// getCause, initCause and toString override the Throwable proxy's members but call
			/// handles looked up on NamingException, so the JVM picks the implementation for the
			/// wrapped object.
			/// </summary>
			public override java.lang.Throwable getCause() {
				java.lang.Throwable return_ = new java.lang.Throwable(getCause_mid12.CallObject(this));
				return return_;
			}
			public override java.lang.Throwable initCause(java.lang.Throwable arg0) {
				// The Java result is returned in a new Throwable proxy, not as this same C#
				// object.
				java.lang.Throwable return_ = new java.lang.Throwable(initCause_mid13.CallObject(this, arg0));
				return return_;
			}
			public override java.lang.String toString() {
				java.lang.String return_ = new java.lang.String(toString_mid14.CallObject(this));
				return return_;
			}
		}

		public class LimitExceededException: NamingException {
			private static readonly JClass clazz;
			private static readonly JConstructor ctor0;
			private static readonly JConstructor ctor1;

			static LimitExceededException() {
				clazz = JClass.ForName("javax/naming/LimitExceededException");
				ctor0 = clazz.GetConstructor("()V");
				ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
			}

			/// <summary>
			/// Reading ctor0 here runs this class's static constructor first, so the
			/// javax/naming/LimitExceededException handle is ready before the base chain reaches
			/// the Java constructor call.
			/// </summary>
			public LimitExceededException() : base(ctor0) {}
			public LimitExceededException(java.lang.String arg0) : base(ctor1, arg0) {}

			protected LimitExceededException(JConstructor ctr, params object[] args) : base(ctr, args) {}

		    public static JClass JClass { get { return clazz; } }

			public LimitExceededException(Caffeine.Jni.JObject other) : base(other) {}
		}

		/// <summary>
		/// Adds only its own class and constructor handles, and every method comes from
		/// NamingException through LimitExceededException.
		/// </summary>
		public class TimeLimitExceededException: LimitExceededException {
			private static readonly JClass clazz;
			private static readonly JConstructor ctor0;
			private static readonly JConstructor ctor1;

			static TimeLimitExceededException() {
				clazz = JClass.ForName("javax/naming/TimeLimitExceededException");
				ctor0 = clazz.GetConstructor("()V");
				ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
			}

			public TimeLimitExceededException() : base(ctor0) {}
			public TimeLimitExceededException(java.lang.String arg0) : base(ctor1, arg0) {}

			protected TimeLimitExceededException(JConstructor ctr, params object[] args) : base(ctr, args) {}

		    public static JClass JClass { get { return clazz; } }

			public TimeLimitExceededException(Caffeine.Jni.JObject other) : base(other) {}
		}

		public class PartialResultException: NamingException {
			private static readonly JClass clazz;
			private static readonly JConstructor ctor0;
			private static readonly JConstructor ctor1;

			static PartialResultException() {
				clazz = JClass.ForName("javax/naming/PartialResultException");
				ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
				ctor1 = clazz.GetConstructor("()V");
			}

			public PartialResultException(java.lang.String arg0) : base(ctor0, arg0) {}
			public PartialResultException() : base(ctor1) {}

			protected PartialResultException(JConstructor ctr, params object[] args) : base(ctr, args) {}

		    public static JClass JClass { get { return clazz; } }

			public PartialResultException(Caffeine.Jni.JObject other) : base(other) {}
		}

		/// <summary>
		/// Same layout as PartialResultException, including ctor0 being the String constructor;
		/// only the Java class name differs.
		/// </summary>
		public class NotContextException: NamingException {
			private static readonly JClass clazz;
			private static readonly JConstructor ctor0;
			private static readonly JConstructor ctor1;

			static NotContextException() {
				clazz = JClass.ForName("javax/naming/NotContextException");
				ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
				ctor1 = clazz.GetConstructor("()V");
			}

			public NotContextException(java.lang.String arg0) : base(ctor0, arg0) {}
			public NotContextException() : base(ctor1) {}

			protected NotContextException(JConstructor ctr, params object[] args) : base(ctr, args) {}

		    public static JClass JClass { get { return clazz; } }

			public NotContextException(Caffeine.Jni.JObject other) : base(other) {}
		}
	}
}
