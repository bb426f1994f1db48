namespace javax.xml.stream
{
	using XMLEvent = javax.xml.stream.events.XMLEvent;

	/// <summary>
	/// A filter in the pipeline that allows well formed events through.
	/// </summary>
	public sealed class EventFilterJNIImpl : java.lang.Object, EventFilter
	{
		/// <summary>
		/// Resolves the EventFilter interface and its single accept method ID once, when the type
		/// is first used.
		/// </summary>
		static EventFilterJNIImpl()
		{
			clazz = Caffeine.Jni.JClass.ForName("javax/xml/stream/EventFilter");
			accept_mid0 = clazz.GetMethod("accept", "(Ljavax/xml/stream/events/XMLEvent;)Z");
		}
		public EventFilterJNIImpl(Caffeine.Jni.JObject other) : base(other)
		{
		}

		private static readonly Caffeine.Jni.JClass clazz;

		public static Caffeine.Jni.JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		
		static readonly Caffeine.Jni.JMethod accept_mid0;
		
		/// <summary>
		/// Tests whether a StAX event should be included in the resulting filtered stream </summary>
		/// <param name="arg0"> the event to test </param>
		/// <returns> true if the event should be included, false otherwise </returns>
		public bool accept(XMLEvent arg0)
		{
			// arg0 is passed to Java as it stands. It must be backed by a Java object for the call
			// to marshal it.
			return accept_mid0.CallBoolean(this, arg0);
		}
	}
}
