using System;
using System.Collections.Generic;
using System.Threading;
using System.Collections;
using log4net;

namespace JobManager
{
    ///
    /// Thread safe growable blocking queue for holding objects of type T.
    /// <typeparam name="T"></typeparam>
    class BlockingQueue<T> : IDisposable, IEnumerable<T>
    {
        /// <summary>
        /// Logger is static per closed generic type, so each T gets its own logger; the unit-test
        /// helpers below log through it.
        /// </summary>
        private static readonly ILog m_Logger = LogManager.GetLogger(typeof(BlockingQueue<T>));

        private Queue<T> q = new Queue<T>();
        /// <summary>
        /// -1 is Timeout.Infinite for Monitor.Wait, so the default constructor makes Dequeue block
        /// until an item arrives or Shutdown is called.
        /// </summary>
        private int dequeueTimeoutMilliseconds = -1;

        private bool shutdown = false;

        public BlockingQueue() { }

        /// <summary>
        /// A finite timeout makes Dequeue throw ThreadInterruptedException when the queue stays
        /// empty that long, so callers must treat the exception as a normal exit.
        /// </summary>
        public BlockingQueue(int dequeueTimeoutMilliseconds)
        {
            this.dequeueTimeoutMilliseconds = dequeueTimeoutMilliseconds;
        }

        /// <summary>
        /// Blocks while the queue is empty. Throws ThreadInterruptedException on shutdown (checked
        /// both before waiting and after every wake-up) or when the timeout elapses with nothing to
        /// take.
        /// </summary>
        public T Dequeue()
        {
            lock (q)
            {
                if (shutdown)
                    throw new ThreadInterruptedException("Blocking queue shutdown");

                // A loop, not an if: a woken thread can find the item already taken by another
                // consumer, and must then wait again.
                while (q.Count <= 0)
                {
                    // Each pass restarts the full timeout, so the total wait can exceed
                    // dequeueTimeoutMilliseconds when wake-ups find nothing.
                    if (!Monitor.Wait(q, dequeueTimeoutMilliseconds))
                        throw new ThreadInterruptedException("Blocking queue timed out");

                    if (shutdown)
                        throw new ThreadInterruptedException("Blocking queue shutdown");
                }

                return q.Dequeue();
            }
        }

        ///
        /// Aborts any threads waiting on this queue's Dequeue()
        /// and clears the queue.
        /// 
        public void Shutdown()
        {
            lock (q)
            {
                shutdown = true;
                q.Clear();
                // PulseAll rather than Pulse so every blocked consumer wakes, sees the shutdown
                // flag and leaves.
                Monitor.PulseAll(q);
            }
        }

        ///
        /// Puts one object on the queue and signals any thread waiting on
        /// this queue for the data to arrive.
        /// 
        /// <param name="data"></param>
        public void Enqueue(T data)
        {
            // Null is refused, so a dequeued null cannot occur and need not be tested for.
            if (data == null)
                throw new ArgumentNullException("data");

            lock (q)
            {
                q.Enqueue(data);
                // Pulse wakes one waiter per item; with two waiters and one item only one is
                // released, which testOneItem relies on.
                Monitor.Pulse(q);
            }
        }

        #region IEnumerable<T> Members

        /// <summary>
        /// Endless enumeration: each MoveNext blocks in Dequeue, and the loop ends only by the
        /// ThreadInterruptedException from shutdown or timeout.
        /// </summary>
        IEnumerator<T> IEnumerable<T>.GetEnumerator()
        {
            while (true)
                yield return Dequeue();
        }
        #endregion

        #region IEnumerable Members

        IEnumerator IEnumerable.GetEnumerator()
        {
            return ((IEnumerable<T>)this).GetEnumerator();
        }
        #endregion

        #region ICollection<T> Members

        public void Clear()
        {
            lock (q)
            {
                q.Clear();
            }
        }

        public bool Contains(T item)
        {
            bool result = false;

            lock (q)
            {
                result = q.Contains(item);
            }

            return result;
        }

        public void CopyTo(T[] array, int arrayIndex)
        {
            throw new NotImplementedException("BlockingQueue does not support CopyTo");
        }

        /// <summary>
        /// Throws InvalidOperationException from Queue&lt;T&gt; when empty; it does not block like
        /// Dequeue.
        /// </summary>
        public T Peek()
        {
            T result;

            lock (q)
            {
                result = q.Peek();
            }

            return result;
        }

        public T[] ToArray()
        {
            throw new NotImplementedException("BlockingQueue does not support ToArray");
        }

        public void TrimExcess()
        {
            lock (q)
            {
                q.TrimExcess();
            }
        }
        #endregion

        #region IDisposable Members

        ///
        /// Calls the Dispose method that is called by another client.
        /// 
        public void Dispose()
        {
            Dispose(true);
            GC.SuppressFinalize(this);
        }

        ///
        /// Disposes of this queue, clearing any data (without unqueueing any items)
        /// and aborting the threads of any clients still waiting on the queue.
        /// 
        /// <param name="disposing"></param>
        protected virtual void Dispose(bool disposing)
        {
            if (disposing)
            {
                Shutdown();
            }
        }
        #endregion

        #region Unit Testing

        public static void test()
        {
            testQueue("abc");
        }


        /// 
        /// Tests are done by testthread1.Dequeue and testthread2.Dequeue dequeuing from the queue.
        /// Deliberately test with no timeout, then again with a timeout.
        /// The thread will always block if the queue is empty, regardless of the timeout.
        /// The Dequeue methods are run on separate threads as part of a class by the 
        /// name of TestDequeueThread.
        /// 
        /// A thread that times out (that would trigger an exception) must be completely 
        /// abandoned. That means the method must be out of its loop and the thread must have exited.
        /// The test includes assertions that make sure the final state is as expected.
        /// 
        /// 
        /// The method's signature includes a TestT data to force the compiler
        /// to use type inference. This means we don't have to write testQueue<String>("abc") - we
        /// can just write testQueue("abc").
        /// <typeparam name="TestT"></typeparam>
        public static void testQueue<TestT>(TestT data)
        {
            BlockingQueue<TestT> q;
            TestDequeueThread<TestT> testthread1;
            TestDequeueThread<TestT> testthread2;

            // Work time of 100 ms is shorter than the 1000 ms dequeue timeout, so in the timed
            // phase a busy worker returns to Dequeue well before it could time out.
            const int WORK_TIMEOUT_MS = 100;
            const int DEQUEUE_TIMEOUT_MS = 1000;

            #region No timeout

            // Dequeue() should block when queue is empty, no mattter what the timeout is set to
            
            q = new BlockingQueue<TestT>();
            testthread1 = new TestDequeueThread<TestT>(q, WORK_TIMEOUT_MS);
            testthread2 = new TestDequeueThread<TestT>(q, WORK_TIMEOUT_MS);

            // give Dequeue threads a chance to start before testing
            Thread.Sleep(200);

            testOneItem(q, testthread1, testthread2, data);
            testTwoItems(q, testthread1, testthread2, data);
            testThreeItems(q, testthread1, testthread2, data);
            // Shutdown ends the first queue's threads for good, which is why the timed phase
            // builds a new queue and threads.
            testShutdown(q, testthread1, testthread2, data);

            #endregion

            #region With timeout

            // start new threads because the shut down threads cannot be restarted
            q = new BlockingQueue<TestT>(DEQUEUE_TIMEOUT_MS);
            testthread1 = new TestDequeueThread<TestT>(q, WORK_TIMEOUT_MS);
            testthread2 = new TestDequeueThread<TestT>(q, WORK_TIMEOUT_MS);

            // give Dequeue threads a chance to start before testing
            Thread.Sleep(200);

            testOneItem(q, testthread1, testthread2, data);
            testTwoItems(q, testthread1, testthread2, data);
            testThreeItems(q, testthread1, testthread2, data);
            testTimeout(q, testthread1, testthread2, data);

            #endregion
        }

        /// <summary>
        /// Clears only dequeued; waiting, timedOut and exited are left as the threads set them.
        /// </summary>
        private static void testBothThreadsWaiting<TestT>(TestDequeueThread<TestT> testthread1, TestDequeueThread<TestT> testthread2)
        {
            // make sure both are forever waiting on the empty blocking queue
            // no exceptions or interruptions have happened
            // it's a test fixture error if either one isn't waiting

            Assert(testthread1.waiting && testthread2.waiting);

            // reset reporting flags for next phase
            testthread1.dequeued = false;
            testthread2.dequeued = false;
        }

        private static void testOneItem<TestT>(BlockingQueue<TestT> q, TestDequeueThread<TestT> testthread1, TestDequeueThread<TestT> testthread2, TestT data)
        {
            m_Logger.Debug("BlockingQueue testOneItem");

            // make both worker threads wait for new work
            testBothThreadsWaiting(testthread1, testthread2);

            q.Enqueue(data);

            // 20 ms is far shorter than the 100 ms work time, so the woken thread is still busy
            // when the assertions run.
            Thread.Sleep(20);

            // just one of the threads should have been woken up to process the request
            // the other is still waiting on an empty queue.
            Assert(testthread1.waiting ^ testthread2.waiting);
            Assert(testthread1.dequeued ^ testthread2.dequeued);

            // Waits out the 100 ms work so both threads are back in Dequeue for the next phase.
            Thread.Sleep(100);
        }

        private static void testTwoItems<TestT>(BlockingQueue<TestT> q, TestDequeueThread<TestT> testthread1, TestDequeueThread<TestT> testthread2, TestT data)
        {
            m_Logger.Debug("BlockingQueue testTwoItems");

            // make both worker threads wait for new work
            testBothThreadsWaiting(testthread1, testthread2);

            q.Enqueue(data);
            q.Enqueue(data);

            Thread.Sleep(20);

            // there were two data items so both threads should be woken up
            Assert(!testthread1.waiting && !testthread2.waiting);
            Assert(testthread1.dequeued && testthread2.dequeued);

            Thread.Sleep(100);
        }

        private static void testThreeItems<TestT>(BlockingQueue<TestT> q, TestDequeueThread<TestT> testthread1, TestDequeueThread<TestT> testthread2, TestT data)
        {
            m_Logger.Debug("BlockingQueue testThreeItems");

            // make both worker threads wait for new work
            testBothThreadsWaiting(testthread1, testthread2);

            q.Enqueue(data);
            q.Enqueue(data);
            q.Enqueue(data);

            Thread.Sleep(20);

            // all threads should be done the work, because they are batched,
            // and thats fine for this queue's purpose
            Assert(!testthread1.waiting && !testthread2.waiting);
            Assert(testthread1.dequeued && testthread2.dequeued);

            // reset reporting flags for next phase
            testthread1.dequeued = false;
            testthread2.dequeued = false;

            // now verify that they all go back to work, and batch as above
            Thread.Sleep(100);

            // After the first round, one worker took the third item while the other went back to
            // waiting.
            Assert(testthread1.waiting ^ testthread2.waiting);
            Assert(testthread1.dequeued ^ testthread2.dequeued);

            Thread.Sleep(100);
        }

        
        
        private static void testShutdown<TestT>(BlockingQueue<TestT> q, TestDequeueThread<TestT> testthread1, TestDequeueThread<TestT> testthread2, TestT data)
        {
            m_Logger.Debug("BlockingQueue testShutdown");

            // make both worker threads wait for new work
            testBothThreadsWaiting(testthread1, testthread2);

            q.Enqueue(data);
            // Within these 20 ms one thread is working on the item; Shutdown then wakes only the
            // idle one, which exits.
            Thread.Sleep(20);
            q.Shutdown();
            Thread.Sleep(20);

            // the test code needs to wait a bit to figure out which threads are waiting, dequeueing, timed out, and which threads have exited
            // this is because some will be timed out and exited, with their status flags removed
            Assert(testthread1.waiting ^ testthread2.waiting);
            Assert(testthread1.dequeued ^ testthread2.dequeued);
            Assert(testthread1.timedOut ^ testthread2.timedOut);
            Assert(testthread1.exited ^ testthread2.exited);

            // reset status flags
            testthread1.dequeued = false;
            testthread2.dequeued = false;

            // wait for one to go back to work and dequeue, while the other exits
            Thread.Sleep(100);
            
            // waiting stays true after an exit because it is set before Dequeue and only cleared
            // after a successful one.
            Assert(testthread1.waiting && testthread2.waiting);
            Assert(!testthread1.dequeued && !testthread2.dequeued);
            Assert(testthread1.timedOut && testthread2.timedOut);
            Assert(testthread1.exited && testthread2.exited);
        }

        private static void testTimeout<TestT>(BlockingQueue<TestT> q, TestDequeueThread<TestT> testthread1, TestDequeueThread<TestT> testthread2, TestT data)
        {
            m_Logger.Debug("BlockingQueue testTimeout");

            // make both worker threads wait for new work
            testBothThreadsWaiting(testthread1, testthread2);

            // let the timeout work
            Thread.Sleep(1200);

            Assert(testthread1.waiting && testthread2.waiting);
            Assert(!testthread1.dequeued && !testthread2.dequeued);
            Assert(testthread1.timedOut && testthread2.timedOut);
            Assert(testthread1.exited && testthread2.exited);
        }


        /// 
        /// These are the threads that check the blocking queue to see if is working appropriately.
        /// Because a thread that times out must exit, the main() routine deliberately does not 
        /// implement endless looping, so the reporting needed can easily be done from one place.
        /// 
        /// 
        /// <typeparam name="TestT"></typeparam>
        private class TestDequeueThread<TestT>
        {
            /// <summary>
            /// Plain fields written by the worker and read by the test thread without locks; the
            /// sleeps provide the ordering these tests depend on.
            /// </summary>
            public bool waiting = false;
            public bool exited = false;
            public bool timedOut = false;
            public bool dequeued = false;

            private int workTimeoutMs;

            private BlockingQueue<TestT> q;

            public TestDequeueThread(BlockingQueue<TestT> q, int workTimeout)
            {
                this.q = q;
                this.workTimeoutMs = workTimeout;

                Thread thread = new Thread(new ThreadStart(main));
                thread.Start();
            }

            /// <summary>
            /// Any ThreadInterruptedException, whether from timeout or shutdown, ends the loop; a
            /// thread never returns to Dequeue afterwards.
            /// </summary>
            private void main()
            {
                try
                {
                    while (true)
                    {
                        m_Logger.Debug("TestDequeueThread waiting");
                        waiting = true;
                        q.Dequeue();
                        waiting = false;
                        dequeued = true;
                        m_Logger.Debug("TestDequeueThread got an item");
                        Thread.Sleep(workTimeoutMs);
                        m_Logger.Debug("TestDequeueThread work complete");
                    }
                }
                catch (ThreadInterruptedException)
                {
                    // normal occurrence, timeout
                    timedOut = true;
                    m_Logger.Debug("TestDequeueThread timed out");
                }
                finally
                {
                    exited = true;
                    m_Logger.Debug("TestDequeueThread exited");
                }
            }
        }

        /// 
        /// Just a replacement for an assertion to do unit testing
        /// 
        /// <param name="condition"></param>
        private static void Assert(bool condition)
        {
            if (!condition)
                throw new ApplicationException("unit test condition failed at this location");
        }

        #endregion
    }
}
