namespace MINETRO
{
    #region "Class DecodeDataReceived"

    /// <summary>
    /// Frames commands as 7E, payload, check word and 7E, escaping any 7E or 7D inside, and unwraps
    /// received frames.
    /// </summary>
    internal class DecodeDataReceived
    {
        #region "Function Checksum"

        // Calculates the device check word from the passed command data

        public ushort Checksum(byte[] byData)
        {
            // Nibble-wise CRC-16 with preset FFFF and final inversion, taking the low nibble of
            // each byte first. An empty array gives 0x0000.
            ushort w;
            ushort wCrc16 = 0xFFFF;

            // Covers the whole array, not a length passed in by the caller.
            for (ushort i = 0; i < byData.Length; i++)
            {
                w = (ushort)((wCrc16 ^ byData[i]) & 0x0F);
                wCrc16 = (ushort)(wCrc16 >> 4);
                // w is at most 0x0F, so w * 0x1081 stays within 16 bits.
                wCrc16 = (ushort)(wCrc16 ^ (w * 0x1081));
                w = (ushort)((wCrc16 ^ (byData[i] >> 4)) & 0x0F);
                wCrc16 = (ushort)(wCrc16 >> 4);
                wCrc16 = (ushort)(wCrc16 ^ (w * 0x1081));
            }
            wCrc16 = (ushort)(wCrc16 ^ 0xFFFF);
            return wCrc16;
        }

        #endregion

        #region "Function BuildTransmitString"

        // Builds the Transmit command from the Command data and the Serial Number

        public byte[] BuildTransmitString(byte[] byData, int iDataLength)
        {
            byte[] byChecksum = null;
            short i = 0;
            short iTransmitCount = 0;
            byte[] byTransmitString = null;
            byte[] byTransmitData = null;
            short iStringLength = 0;
            // byData 1 to 13

            // Null term buffer + 2 bytes Checksum (calculated below)
            iStringLength = (short)(iDataLength + 4);
            // One SOM byte plus iDataLength + 3 payload and check bytes plus one EOM byte makes
            // iDataLength + 5. Each escape grows the buffer by one below.
            byTransmitString = new byte[iStringLength + 1];
            // Insert the SOM character "~"(7E)
            byTransmitData = new byte[iStringLength + 1];

            // Calcalulate checksum on command
            ushort wChecksum = Checksum(System.Linq.Enumerable.ToArray(System.Linq.Enumerable.Take(byData, iDataLength + 1)));
            byChecksum = new byte[2];
            // The check word is sent low byte first.
            byChecksum[0] = (byte)wChecksum;
            byChecksum[1] = (byte)(wChecksum >> 8);

            // Add the Checksum onto the end of the data
            for (i = 0; i <= iDataLength; i++)
            {
                // Copies iDataLength + 1 bytes, so byData needs at least that many.
                byTransmitData[i] = byData[i];
            }
            byTransmitData[i] = byChecksum[0];
            byTransmitData[i + 1] = byChecksum[1];

            byTransmitString[0] = (byte)Constants.FrameCharacter; // Copy SOM into string(Start of Message "~"(7E))
            iTransmitCount = 1;
            // Examine the string for characters that need to be altered

            for (i = 0; i <= iStringLength - 2; i++)
            {
                // Escaped bytes go out as 7D followed by the value minus 0x20: 7E becomes 7D 5E
                // and 7D becomes 7D 5D.
                if (byTransmitData[i] == Constants.FrameCharacter | byTransmitData[i] == Constants.TransparencyCharacter)
                {
                    // Then alter the string first
                    System.Array.Resize(ref byTransmitString, byTransmitString.Length + 1);
                    byTransmitString[iTransmitCount] = (byte)Constants.TransparencyCharacter; // Put in sub of 5D(AD)
                    iTransmitCount = (short)(iTransmitCount + 1);
                    if (byTransmitData[i] == Constants.FrameCharacter)
                    {
                        // if 5E character(AE)
                        byTransmitString[iTransmitCount] = (byte)Constants.ReplacementFrameCharacter;
                    }
                    else if (byTransmitData[i] == Constants.TransparencyCharacter)
                    {
                        // if 5D character(AD)
                        byTransmitString[iTransmitCount] = (byte)Constants.ReplacementTransparencyCharacter;
                    }
                }
                else
                {
                    byTransmitString[iTransmitCount] = byTransmitData[i];
                }
                iTransmitCount = (short)(iTransmitCount + 1);
            }
            // End marker. Data bytes never equal 7E after escaping, so this is the only 7E after
            // the start.
            byTransmitString[iTransmitCount] = (byte)Constants.FrameCharacter;
            return byTransmitString;
        }

        #endregion

        #region "Function CheckMessageReceived"

        // This function takes a data string, assumes the first and last characters
        // sent are deliniators. So this func checks and replaces the characters sent
        // within the string that contained and 7E or 7D char

        public System.Collections.Generic.List<byte> CheckMessageReceived(byte[] byDataIn)
        {
            short i = 0;
            short j = 0;
            // Temporary array for extracting useful characters from the incoming data,
            // minus two to account for the delineators at each end of the message.
            System.Collections.Generic.List <byte> byUnescaped = new System.Collections.Generic.List<byte>(byDataIn.Length - 2);

            // Index 0 and the last index are the markers and are never copied.
            i = 1;
            j = 0;
            while (i <= byDataIn.Length - 2)
            {
                // 7D pairs with the next byte. Adding 0x20 restores it, so 5E gives 7E.
                if (byDataIn[i] == Constants.TransparencyCharacter)
                {
                    i = (short)(i + 1);
                    byUnescaped.Add(byDataIn[i]);
                    // j equals the list count here, so this adjusts the byte just added.
                    byUnescaped[j] += 0x20;
                }
                else
                {
                    byUnescaped.Add(byDataIn[i]);
                }
                i = (short)(i + 1);
                j = (short)(j + 1);
            }
            return byUnescaped;
        }

        #endregion
    }

    #endregion
}
