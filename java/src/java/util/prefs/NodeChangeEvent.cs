/*
 * Wraps the Java NodeChangeEvent, either by building a new Java event from parent and child
 * Preferences through the two-argument constructor ID or by adopting an existing reference. The
 * getters call Java and wrap each result in a PreferencesJNIImpl.
 */
using Caffeine.Jni;

namespace java.util.prefs {
	public class NodeChangeEvent : EventObject {
		private static readonly JClass clazz = JClass.ForName("java/util/prefs/NodeChangeEvent");
		private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/util/prefs/Preferences;Ljava/util/prefs/Preferences;)V");
		private static readonly JMethod getParent_mid0 = clazz.GetMethod("getParent", "()Ljava/util/prefs/Preferences;");
		private static readonly JMethod getChild_mid1 = clazz.GetMethod("getChild", "()Ljava/util/prefs/Preferences;");
		/// <summary>
		/// Arguments go to the Java constructor in order, parent first and child second, matching
		/// the descriptor of ctor0.
		/// </summary>
		public NodeChangeEvent(Preferences arg0, Preferences arg1) : base(ctor0, arg0, arg1) {}
		protected NodeChangeEvent(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public NodeChangeEvent(JObject other) : base(other) {}
		public static JClass JClass {
			get {
				return clazz;
			}
		}
		public virtual Preferences getParent() {
			PreferencesJNIImpl ret = new PreferencesJNIImpl(getParent_mid0.CallObject(this));
			return ret;
		}
		public virtual Preferences getChild() {
			PreferencesJNIImpl ret = new PreferencesJNIImpl(getChild_mid1.CallObject(this));
			return ret;
		}
	}
}
