/*
 * Calls the 9093 library directly with arguments 1 and 2, using the third PAC_ENCODER field as the
 * raw count. The constructor sets that field to 100 and then resets the encoder. After that, Lines
 * and Positions rewrite the field to 100 plus the wanted count, so each helper works with the
 * count measured from the reset.
 */
using System;
using pac_i9093Net;
using Xunit;

namespace Tests
{
    public class EncoderTests
    {
        public EncoderTests()
        {
            Environment.SetEnvironmentVariable("PAC_EMPTY_SLOTS", "");
            Environment.SetEnvironmentVariable("PAC_ENCODER", "0,0,100");
            Assert.Equal(0, pac9093.Init(1));
            pac9093.ResetEncoder(1, 2);
        }

        private static int[] Lines(int count)
        {
            int a = -1, b = -1, c = -1, index = -1;
            Environment.SetEnvironmentVariable("PAC_ENCODER", "0,0," + (100 + count));
            Assert.Equal(0, pac9093.ReadLineStatus(1, 2, ref a, ref b, ref c));
            pac9093.ReadIndex(1, 2, ref index);
            return new[] { a, b, c, index };
        }

        [Fact]
        public void LinesFollowTheCountInQuadratureWithTheIndexAtZero()
        {
            // Counts 0, 1, 2 and -1 give the four patterns shown. Only count 0 sets the last
            // value, which comes from ReadIndex.
            Assert.Equal(new[] { 0, 0, 1, 1 }, Lines(0));
            Assert.Equal(new[] { 1, 0, 0, 0 }, Lines(1));
            Assert.Equal(new[] { 1, 1, 0, 0 }, Lines(2));
            Assert.Equal(new[] { 0, 1, 0, 0 }, Lines(-1));
        }

        private static int[] Positions(int count)
        {
            int latched = -1, next = -1;
            Environment.SetEnvironmentVariable("PAC_ENCODER", "0,0," + (100 + count));
            Assert.Equal(0, pac9093.ReadLatchedPosition(1, 2, ref latched));
            Assert.Equal(0, pac9093.ReadNextPosition(1, 2, ref next));
            return new[] { latched, next };
        }

        [Fact]
        public void TriggersLatchFromTheFirstPositionOnAtEachDistanceUntilCleared()
        {
            pac9093.SetTrigDistance(1, 2, 30);
            pac9093.SetFirstTrigPosition(1, 2, 50);
            // The first trigger is at 50 and then every 30. At 49 nothing has latched and 50 is
            // next. At 139 the last trigger passed is 50 + 2 × 30 = 110, and 140 is next.
            Assert.Equal(new[] { 0, 50 }, Positions(49));
            Assert.Equal(new[] { 50, 80 }, Positions(50));
            Assert.Equal(new[] { 110, 140 }, Positions(139));
            Assert.Equal(0, pac9093.ClearNextPosition(1, 2));
            // After ClearNextPosition no next trigger remains, and the latched 110 holds even at
            // 500.
            Assert.Equal(new[] { 110, 0 }, Positions(500));
        }
    }
}
