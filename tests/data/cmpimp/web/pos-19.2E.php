<html><body>
<table class="frq"><tr><td class="pos">19.2&deg;E</td><td class="sat">Astra 1KR</td><td class="bld">11494</td><td class="bld">H</td><td class="tp">1</td><td class="beam">Europe</td><td class="s">DVB-S2</td><td class="m">8PSK</td><td class="bld">22000 2/3</td><td class="x">3,4</td><td class="w">NID:1</td><td class="w">TID:1089</td></tr></table>
<table class="fl">
<tr class="tv"><td class="a"></td><td class="b"></td><td class="ch">Das Erste HD</td><td class="c">Deutschland</td><td class="g">Generalista</td><td class="p">ARD</td><td class="n">1</td><td class="s">10301</td><td class="v">5101</td><td class="au">5102 deu</td><td class="t">0</td><td class="r">5101</td><td class="pm">5100</td><td class="e"></td></tr>
</table>
</body></html>
