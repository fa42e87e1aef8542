<html><head><title>Thor 0.8&deg;W</title></head><body>
<table class="frq"><tr><td class="pos">0.8&deg;W</td><td class="sat">Thor 5</td><td class="bld">11216</td><td class="bld">V</td><td class="tp">1</td><td class="beam">Nordic</td><td class="s">DVB-S</td><td class="m">QPSK</td><td class="bld">24500 7/8</td><td class="x">3,4</td><td class="w">NID:70</td><td class="w">TID:1</td></tr></table>
<table class="nav"><tr><td class="a">1</td><td class="a">2</td><td class="a">3</td><td class="a">4</td><td class="a">5</td></tr></table>
</body></html>
