/*
 * Wraps the Java WindowsPreferences class, forwarding removeNodeSpi, flush and sync through method
 * IDs resolved once by name and the ()V signature.
 */
using Caffeine.Jni;

namespace java.util.prefs {
	internal class WindowsPreferences : AbstractPreferences {
		private static readonly JClass clazz = JClass.ForName("java/util/prefs/WindowsPreferences");
		private static readonly JMethod removeNodeSpi_mid0 = clazz.GetMethod("removeNodeSpi", "()V");
		private static readonly JMethod flush_mid1 = clazz.GetMethod("flush", "()V");
		private static readonly JMethod sync_mid2 = clazz.GetMethod("sync", "()V");
		protected WindowsPreferences(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public WindowsPreferences(JObject other) : base(other) {}
		public static JClass JClass {
			get {
				return clazz;
			}
		}
		public virtual void removeNodeSpi() {
			removeNodeSpi_mid0.CallVoid(this);
		}
		/// <summary>
		/// flush and sync override the AbstractPreferences wrapper members, so calls made through a
		/// base reference still reach this class's Java method IDs.
		/// </summary>
		public override void flush() {
			flush_mid1.CallVoid(this);
		}
		public override void sync() {
			sync_mid2.CallVoid(this);
		}
	}
}
