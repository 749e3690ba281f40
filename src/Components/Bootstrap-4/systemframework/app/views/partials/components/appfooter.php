<footer class="footer p-3 text-center">
	<?php echo SITE_NAME; ?>
	__applanguagechange
</footer>
