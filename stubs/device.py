#!/usr/bin/env python3
"""Device stand-in, not a real instrument: plays the polled serial device on a pty.

Opens a pty pair in raw mode without echo, links the port end at PATH (type PATH into the
program's COM box), prints each message it receives with control characters named, and answers
*IDN?, *ESR?, *STB?, *CLS and *RST in the plain, addressed (STX + address) and packet (STX,
address, command, ETX, checksum) protocols. Any other command sets the command-error bit (32).
Usage: device.py PATH [--address N]
"""
import argparse
import os
import pty
import select
import signal
import tty

STX, ETX, ENQ, ACK, NAK = "\x02", "\x03", "\x05", "\x06", "\x15"
NAMES = {STX: "<stx>", ETX: "<etx>", ENQ: "<enq>", ACK: "<ack>", NAK: "<nak>", "\r": "<cr>", "\n": "<lf>"}
COMMAND_ERROR = 32


def shown(text):
    return "".join(NAMES.get(c, c if c >= " " else "<%02x>" % ord(c)) for c in text)


def checksum(frame):
    value = 0
    for c in frame:
        value ^= ord(c)
    return chr(value)


def address_char(address):
    # As the program encodes it: 1 to 9 the digit, 10 to 30 the character of value + 48.
    return str(address) if address < 10 else chr(address + 48)


class Device:
    def __init__(self, address):
        self.address = address_char(address)
        self.esr = 0

    def execute(self, command):
        """Runs one command; returns a query's answer, or None for a command."""
        name = command.strip().upper()
        if name == "*IDN?":
            return "SerkybdNet serial device stand-in,0,1.0"
        if name == "*ESR?":
            value, self.esr = self.esr, 0
            return str(value)
        if name == "*STB?":
            return str(COMMAND_ERROR if self.esr else 0)
        if name in ("*CLS", "*RST"):
            self.esr = 0
        else:
            self.esr |= COMMAND_ERROR
        return None

    def line_answer(self, command):
        answer = self.execute(command)
        return ("" if answer is None else answer + "\r\n") + ">"

    def packet_answer(self, frame, sum_char):
        if checksum(frame) != sum_char:
            reply = NAK + self.address + str(self.esr) + ETX
        else:
            answer = self.execute(frame[2:-1])
            reply = ACK + self.address + (str(self.esr) if answer is None else answer) + ETX
        return reply + checksum(reply)

    def take(self, buffer):
        """Takes one whole message off the front of buffer: (message, answer, rest), or None."""
        buffer = buffer.lstrip("\r\n")
        if not buffer:
            return None
        if buffer[0] in (ENQ, ACK):
            return buffer[0], None, buffer[1:]
        if buffer[0] == STX and buffer[2:3] in (ENQ, ACK):
            return buffer[:3], None, buffer[3:]
        end = min((i for i in (buffer.find("\r"), buffer.find("\n")) if i >= 0), default=-1)
        etx = buffer.find(ETX)
        if buffer[0] == STX and etx >= 0 and (end < 0 or etx < end):
            if len(buffer) < etx + 2:
                return None
            frame, sum_char = buffer[:etx + 1], buffer[etx + 1]
            answer = self.packet_answer(frame, sum_char) if frame[1:2] == self.address else None
            return frame + sum_char, answer, buffer[etx + 2:]
        if end < 0:
            return None
        message, rest = buffer[:end + 1], buffer[end + 1:]
        if buffer[0] != STX:
            return message, self.line_answer(message), rest
        answer = self.line_answer(message[2:]) if message[1:2] == self.address else None
        return message, answer, rest


def main():
    parser = argparse.ArgumentParser(description="Serial device stand-in on a pty")
    parser.add_argument("path", help="where to link the port end for the program to open")
    parser.add_argument("--address", type=int, default=4, help="device address, 1 to 30")
    options = parser.parse_args()
    device = Device(options.address)
    master, port = pty.openpty()
    tty.setraw(port)
    if os.path.lexists(options.path):
        os.remove(options.path)
    os.symlink(os.ttyname(port), options.path)
    print("device stand-in at address %d: open %s in the COM box" % (options.address, options.path), flush=True)
    signal.signal(signal.SIGTERM, signal.default_int_handler)
    buffer = ""
    try:
        while True:
            select.select([master], [], [])
            buffer += os.read(master, 1024).decode("latin-1")
            while True:
                taken = device.take(buffer)
                if taken is None:
                    break
                message, answer, buffer = taken
                print("received " + shown(message), flush=True)
                if answer is not None:
                    os.write(master, answer.encode("latin-1"))
                    print("answered " + shown(answer), flush=True)
    except KeyboardInterrupt:
        pass
    finally:
        os.remove(options.path)


if __name__ == "__main__":
    main()
