using System;
using java.io;
using Caffeine.Jni;

namespace javax.naming {
	// Represents a problem encountered while resolving a link
	public class LinkException : NamingException {

		/// <summary>
		/// Handles resolved once here are shared by every instance; the descriptors must match the
		/// Java signatures exactly or the lookup fails.
		/// </summary>
		static LinkException(){
			clazz = JClass.ForName("javax/naming/LinkException");
			ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
			ctor1 = clazz.GetConstructor("()V");
			getLinkExplanation_mid0 = clazz.GetMethod("getLinkExplanation", "()Ljava/lang/String;");
			getLinkRemainingName_mid1 = clazz.GetMethod("getLinkRemainingName", "()Ljavax/naming/Name;");
			getLinkResolvedName_mid2 = clazz.GetMethod("getLinkResolvedName", "()Ljavax/naming/Name;");
			getLinkResolvedObj_mid3 = clazz.GetMethod("getLinkResolvedObj", "()Ljava/lang/Object;");
			setLinkExplanation_mid4 = clazz.GetMethod("setLinkExplanation", "(Ljava/lang/String;)V");
			setLinkRemainingName_mid5 = clazz.GetMethod("setLinkRemainingName", "(Ljavax/naming/Name;)V");
			setLinkResolvedName_mid6 = clazz.GetMethod("setLinkResolvedName", "(Ljavax/naming/Name;)V");
			setLinkResolvedObj_mid7 = clazz.GetMethod("setLinkResolvedObj", "(Ljava/lang/Object;)V");
			// Java has two toString overloads, and the descriptors tell them apart: one takes a
			// boolean and one takes no arguments.
			toString_mid8 = clazz.GetMethod("toString", "(Z)Ljava/lang/String;");
			toString_mid9 = clazz.GetMethod("toString", "()Ljava/lang/String;");
		}

		private readonly static JClass clazz;
		private readonly static JConstructor ctor0;
		private readonly static JConstructor ctor1;
		private readonly static JMethod getLinkExplanation_mid0;
		private readonly static JMethod getLinkRemainingName_mid1;
		private readonly static JMethod getLinkResolvedName_mid2;
		private readonly static JMethod getLinkResolvedObj_mid3;
		private readonly static JMethod setLinkExplanation_mid4;
		private readonly static JMethod setLinkRemainingName_mid5;
		private readonly static JMethod setLinkResolvedName_mid6;
		private readonly static JMethod setLinkResolvedObj_mid7;
		private readonly static JMethod toString_mid8;
		private readonly static JMethod toString_mid9;

		/// <summary>
		/// Passing the matching constructor handle up the chain makes the base create the Java
		/// object, so the Java side holds the real state.
		/// </summary>
		public LinkException(java.lang.String arg0) : base(ctor0, arg0) {}
		public LinkException() : base(ctor1) {}
		protected LinkException(JConstructor ctr, params object[] args) : base(ctr, args) { }
		/// <summary>
		/// Wraps an existing Java exception object, for example one caught from a call across the
		/// bridge, without creating a new one.
		/// </summary>
		public LinkException(JObject other) : base(other) { }

		public static JClass JClass {
			get { return clazz;}
		}
		// Gets the detail in the link exception as to why it was raised
		public virtual java.lang.String getLinkExplanation(){
			java.lang.String rc = new java.lang.String(getLinkExplanation_mid0.CallObject(this));
			return rc;
		}
		// Gets the name remaining to be resolved when the exception was encountered
		public virtual Name getLinkRemainingName(){
			// The result is always wrapped as NameJNIImpl, so callers get the Name interface and
			// not the concrete Java class.
			NameJNIImpl rc = new NameJNIImpl(getLinkRemainingName_mid1.CallObject(this));
			return rc;
		}
		// Gets the part of the link name that has been resolved
		public virtual Name getLinkResolvedName(){
			NameJNIImpl rc = new NameJNIImpl(getLinkResolvedName_mid2.CallObject(this));
			return rc;
		}
		// Gets the object to which resolution of the link name proceeded
		public virtual java.lang.Object getLinkResolvedObj(){
			java.lang.Object rc = new java.lang.Object(getLinkResolvedObj_mid3.CallObject(this));
			return rc;
		}
		// Set the detail in the link exception as to why it was raised
		public virtual void setLinkExplanation(java.lang.String arg0){
			setLinkExplanation_mid4.CallVoid(this, arg0);
		}
		// Sets the remaining name property
		public virtual void setLinkRemainingName(Name arg0){
			setLinkRemainingName_mid5.CallVoid(this, arg0);
		}
		// Sets the resolved name property
		public virtual void setLinkResolvedName(Name arg0){
			setLinkResolvedName_mid6.CallVoid(this, arg0);
		}
		// Sets the resolved object property
		public virtual void setLinkResolvedObj(java.lang.Object arg0){
			setLinkResolvedObj_mid7.CallVoid(this, arg0);
		}
		/// <summary>
		/// Forwards the flag unchanged; what it controls is decided by the Java implementation.
		/// </summary>
		public override java.lang.String toString(bool arg0){
			java.lang.String rc = new java.lang.String(toString_mid8.CallObject(this, arg0));
			return rc;
		}
		public override java.lang.String toString(){
			java.lang.String rc = new java.lang.String(toString_mid9.CallObject(this));
			return rc;
		}
	}
}
