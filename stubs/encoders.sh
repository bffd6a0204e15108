#!/bin/sh
# Fills an "encoders" folder beside a built plug-in with the encoder names the details dialog
# looks for, pointing at Debian's lame, oggenc, flac and opusenc, and for AAC at ffmpeg.
# They write unbuffered, so a stream leaves as it is encoded. The .dll names are empty placeholders. Usage: stubs/encoders.sh src/bin/Debug/net48
set -e
dir="$1/encoders"
mkdir -p "$dir"
for pair in lame.exe:lame oggenc2.exe:oggenc flac.exe:flac opusenc.exe:opusenc; do
  printf '#!/bin/sh\nexec stdbuf -o0 %s "$@"\n' "${pair#*:}" > "$dir/${pair%%:*}"
done
# enc_aacPlus.exe - - --br BITS_PER_SECOND --rawpcm RATE CHANNELS BITS: raw PCM in, ADTS AAC out.
cat > "$dir/enc_aacPlus.exe" <<'AAC'
#!/bin/sh
while [ $# -gt 0 ]; do
  case "$1" in
    --br) br="$2"; shift ;;
    --rawpcm) rate="$2"; chans="$3"; shift 3 ;;
  esac
  shift
done
exec ffmpeg -loglevel error -f s16le -ar "$rate" -ac "$chans" -i - -c:a aac -b:a "$br" -f adts -
AAC
chmod +x "$dir"/*.exe
for dll in lame_enc.dll enc_aacplus.dll libmmd.dll; do : > "$dir/$dll"; done
