/*
 * Holds the cell pair of hex address and hex data strings.
 */
using System;
using dmath;

namespace intelhex
{
    public class Memory
    {
        public struct cell
        {
            public string address;
            public string data;
        }

        public Memory()
        {
        }
    }
}
