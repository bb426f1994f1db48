/*
 * Lets C# deliver a NamingExceptionEvent to a Java javax.naming.event.NamingListener object. The
 * static constructor resolves the interface and its one callback once, and namingExceptionThrown
 * forwards the event through it on the wrapped reference.
 */
using System;
using Caffeine.Jni;

namespace javax.naming.event_ {
	public sealed class NamingListenerJNIImpl : java.lang.Object, NamingListener, java.util.EventListener {
		private static readonly JClass clazz;
		private static readonly JMethod namingExceptionThrown_mid0;
		static NamingListenerJNIImpl() {
			clazz = JClass.ForName("javax/naming/event/NamingListener");
			namingExceptionThrown_mid0 = clazz.GetMethod("namingExceptionThrown", "(Ljavax/naming/event/NamingExceptionEvent;)V");
		}

		public NamingListenerJNIImpl(JObject other) : base(other) {}

		public static JClass JClass { get {
			return clazz;
		}}
		public void namingExceptionThrown(NamingExceptionEvent arg0) {
			namingExceptionThrown_mid0.CallVoid(this, arg0);
		}
	}
}
