/*
 * Forwards JNDI object-change notifications to an existing Java implementation of
 * javax.naming.event.ObjectChangeListener. Events arrive either through objectChanged or, when the
 * listener can no longer be notified, through namingExceptionThrown. Both pass the event wrapper
 * straight to the Java method.
 */
namespace javax.naming.event_ {

	public sealed class ObjectChangeListenerJNIImpl : global::java.lang.Object, global::javax.naming.event_.ObjectChangeListener {
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JMethod objectChanged_mid0;
		private static readonly global::Caffeine.Jni.JMethod namingExceptionThrown_mid1;
		static ObjectChangeListenerJNIImpl() {
			// The Java package is "event" while the C# namespace is event_, because event is a C#
			// keyword. The lookup string must keep the Java spelling.
			clazz = global::Caffeine.Jni.JClass.ForName("javax/naming/event/ObjectChangeListener");
			objectChanged_mid0 = clazz.GetMethod("objectChanged", "(Ljavax/naming/event/NamingEvent;)V");
			namingExceptionThrown_mid1 = clazz.GetMethod("namingExceptionThrown", "(Ljavax/naming/event/NamingExceptionEvent;)V");
		}

		public ObjectChangeListenerJNIImpl(global::Caffeine.Jni.JObject other) : base(other) {}

		public static global::Caffeine.Jni.JClass JClass {
			get {
				return (clazz);
			}
		}

		public void objectChanged(global::javax.naming.event_.NamingEvent arg0) {
			global::javax.naming.event_.ObjectChangeListenerJNIImpl self_ = this;
			global::Caffeine.Jni.JMethod method_ = objectChanged_mid0;
			method_.CallVoid(self_,arg0);
		}

		public void namingExceptionThrown(global::javax.naming.event_.NamingExceptionEvent arg0) {
			global::javax.naming.event_.ObjectChangeListenerJNIImpl self_ = this;
			global::Caffeine.Jni.JMethod method_ = namingExceptionThrown_mid1;
			method_.CallVoid(self_,arg0);
		}
	} // ObjectChangeListenerJNIImpl

} // javax.naming.event_
